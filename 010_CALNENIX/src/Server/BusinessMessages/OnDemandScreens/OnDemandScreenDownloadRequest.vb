' Defines the exchange for fetching one on-demand screen. The request names the screen, its path,
' the seat and an optional hash of the copy already held. The response constructor reads the
' screen file and any matching .ruleapp file into byte arrays, but only when the file exists and
' the hash is empty or differs from the file's own hash.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Security.Network

Namespace Server.BusinessMessages.OnDemandScreens

#Region "Request message"

    <Serializable()> Public Class OnDemandScreenDownloadRequest
        Inherits MessageWithAccessToken
        Implements IMessageWithoutSign
        ''' <summary>
        ''' Delegates with Nothing as the hash. The other constructor turns Nothing or an empty
        ''' string into String.Empty, so LocalFileHash is never Nothing.
        ''' </summary>
        Public Sub New(ScreenName As String, RelativePath As String, CurrentSeatInformation As SeatInformation)
            Me.New(ScreenName, RelativePath, CurrentSeatInformation, Nothing)
        End Sub
        Public Sub New(ScreenName As String, RelativePath As String, CurrentSeatInformation As SeatInformation, LocalFileHash As String)
            _ScreenName = ScreenName
            _RelativePath = RelativePath
            _SeatInformation = CurrentSeatInformation
            If String.IsNullOrEmpty(LocalFileHash) Then
                _LocalFileHash = String.Empty
            Else
                _LocalFileHash = LocalFileHash

            End If
        End Sub
        Public ReadOnly Property ScreenName() As String
        Public ReadOnly Property LocalFileHash As String
        Public ReadOnly Property RelativePath() As String
        Public ReadOnly Property SeatInformation() As SeatInformation
    End Class

#End Region

#Region "Response message"

    <Serializable()> Public Class OnDemandScreenDownloadResponse
        Inherits MessageWithAccessToken

        ''' <summary>
        ''' ScreenName is taken before any file check, for example Orders.txt gives Orders, so it is
        ''' set even when no bytes load.
        ''' </summary>
        Public Sub New(FilePath As String, FileName As String, LocalFileHash As String)
            ' dll and rules always have the same name
            _ScreenName = System.IO.Path.GetFileNameWithoutExtension(FileName)

            SerializeAssembly(FilePath, FileName, LocalFileHash)
        End Sub

        Protected Sub SerializeAssembly(FilePath As String, FileName As String, LocalFileHash As String)
            ' change extension to .dll if needed
            If System.IO.Path.GetExtension(FileName).ToLower <> ".dll" AndAlso System.IO.Path.GetExtension(FileName).ToLower <> ".ruleapp" Then
                ' The check is case-insensitive: Orders.txt becomes Orders.dll, while Orders.DLL
                ' and Orders.RuleApp stay as given.
                FileName = System.IO.Path.ChangeExtension(FileName, "dll")
            End If

            ' check the presence of the assembly in the pointed location
            Dim fullFileName As String = System.IO.Path.Combine(FilePath, FileName)

            ' A missing file leaves ScreenAssembly, WorkflowRules and ExpectedSize at their
            ' defaults.
            If Not System.IO.File.Exists(fullFileName) Then
                Return
            End If

            ' Verify if given seat requires version update
            Dim versionUpToDate As Boolean

            If Not String.IsNullOrEmpty(LocalFileHash) Then
                ' calculate remote form hash
                Dim hashCalculator As New Common.FileHash

                ' Matching hashes leave the flag False, so nothing is read; any difference sets it
                ' True.
                If (hashCalculator.CalculateFileHash(fullFileName) = LocalFileHash) Then
                    versionUpToDate = False
                Else
                    versionUpToDate = True
                End If
            Else
                ' empty hash. Seat has no version. Download
                versionUpToDate = True
            End If

            ' serialize assembly to array of bytes
            If versionUpToDate Then
                SerializeScreenToStream(fullFileName)

                ' the same for workflow rule
                FileName = System.IO.Path.ChangeExtension(FileName, "ruleapp")
                ' The rules file shares the screen's base name, so Orders.dll pairs with
                ' Orders.ruleapp in the same folder; a given .ruleapp name is read into both
                ' arrays.
                fullFileName = System.IO.Path.Combine(FilePath, FileName)

                If System.IO.File.Exists(fullFileName) Then
                    SerializeWorkflowToStream(fullFileName)
                End If
            End If
        End Sub

        Protected Sub SerializeWorkflowToStream(FullyQualifiedFileName As String)
            Using fs As New System.IO.FileStream(FullyQualifiedFileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                ' This overwrites the size stored by SerializeScreenToStream, so ExpectedSize ends
                ' up as the .ruleapp length whenever that file exists.
                _ExpectedSize = fs.Length
                ' The upper bound is the length minus one, so a 10-byte file gives indices 0 to 9
                ' and an empty file gives an empty array.
                _WorkflowRules = New Byte(_ExpectedSize - 1) {}
                ' load file content
                fs.Read(_WorkflowRules, 0, _ExpectedSize)

                fs.Close()
            End Using
        End Sub
        Protected Sub SerializeScreenToStream(FullyQualifiedFileName As String)
            Using fs As New System.IO.FileStream(FullyQualifiedFileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                _ExpectedSize = fs.Length
                _ScreenAssembly = New Byte(_ExpectedSize - 1) {}

                ' load file content
                fs.Read(_ScreenAssembly, 0, _ExpectedSize)

                fs.Close()
            End Using
        End Sub

        Public Property ScreenName As String
        Public ReadOnly Property ScreenAssembly As Byte()
        Public ReadOnly Property WorkflowRules As Byte()
        Public ReadOnly Property ExpectedSize As Long

        ''' <summary>
        ''' Assigns Value to Target through the reference and returns it, so an assignment can be
        ''' used as an expression.
        ''' </summary>
        Protected Function InlineAssignHelper(Of T)(ByRef Target As T, Value As T) As T
            Target = Value
            Return Value
        End Function

    End Class

#End Region

End Namespace
