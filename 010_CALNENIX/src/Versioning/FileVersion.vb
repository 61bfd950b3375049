' Records a file's name, size, UTC creation and modification times and MD5 hash, all read from a
' server-side folder, together with a separate client path supplied by the caller. The public
' constructor first chains to the protected one, which sets empty defaults, and then fills every
' field from the file. Derived classes can use the protected constructor and InitializeFileItem
' separately. All values remain settable afterwards.
Imports System.IO
Imports CALNENIX.Common

Namespace Versioning
<Serializable()> _
Public Class FileVersion

  Private _FileCreateDate As Date
  Private _FileLastModifiedDate As Date
  Private _FileName As String
  Private _FilePath As String
  Private _FileSize As Long
  Private _FileHash As String

  ''' <summary>
  ''' A Nothing Date becomes Date.MinValue, and the strings start empty rather than Nothing.
  ''' </summary>
  Protected Sub New()
    _FileCreateDate = Nothing
    _FileLastModifiedDate = Nothing
    _FileName = String.Empty
    _FilePath = String.Empty
    _FileSize = 0
    _FileHash = String.Empty
  End Sub

  Public Sub New(ByVal ServerFilePath As String, ByVal ClientFilePath As String, ByVal FileName As String)
    Me.New()
    InitializeFileItem(ServerFilePath, ClientFilePath, FileName)
  End Sub

  Protected Sub InitializeFileItem(ByVal ServerFilePath As String, ByVal ClientFilePath As String, ByVal FileName As String)
    Dim oFI As New FileInfo(Path.Combine(ServerFilePath, FileName))
    _FileName = oFI.Name
    ' The stored path is the client path, not the folder the file was read from.
    _FilePath = ClientFilePath
    _FileSize = oFI.Length
    ' UTC values do not depend on the local time zone of the machine that reads the file.
    _FileCreateDate = oFI.CreationTimeUtc
    _FileLastModifiedDate = oFI.LastWriteTimeUtc
    Dim oHash = New FileHash()
    ' The hash comes from FileHash, so it is 32 lowercase hex characters; the file is opened again
    ' after FileInfo has read its metadata.
    _FileHash = oHash.CalculateFileHash(Path.Combine(ServerFilePath, FileName))
    oHash = Nothing
  End Sub

  Public Property FilePath() As String
    Get
      Return _FilePath
    End Get
    Set(ByVal value As String)
      _FilePath = value
    End Set
  End Property

  Public Property FileName() As String
    Get
      Return _FileName
    End Get
    Set(ByVal value As String)
      _FileName = value
    End Set
  End Property

  Public Property FileSize() As Long
    Get
      Return _FileSize
    End Get
    Set(ByVal value As Long)
      _FileSize = value
    End Set
  End Property

  Public Property FileHash() As String
    Get
      Return _FileHash
    End Get
    Set(ByVal value As String)
      _FileHash = value
    End Set
  End Property

  Public Property FileCreateDate() As Date
    Get
      Return _FileCreateDate
    End Get
    Set(ByVal value As Date)
      _FileCreateDate = value
    End Set
  End Property

  Public Property FileLastModifiedDate() As Date
    Get
      Return _FileLastModifiedDate
    End Get
    Set(ByVal value As Date)
      _FileLastModifiedDate = value
    End Set
  End Property

End Class
End Namespace
