' Describes one file inside a snapshot folder and moves its bytes through a binary stream. The
' constructor records the file's path relative to the snapshot root, its length and an MD5 hash of
' its contents. SerializeAssociatedResource writes an Int64 length followed by the raw bytes.
' DeserializeAssociatedResource reads that same layout back into a new file. For both methods, the
' discovery strategy supplies the on-disk location.
Imports System.IO
Imports System.Security.Cryptography

Imports CALNENIX.Server.ResourceStorage.ResourceDefinition
Imports CALNENIX.Shared.Algorithms

Namespace Server.ResourceStorage.FileSystemStorage
''' <summary>
''' Resource descriptor class.
''' </summary>
<Serializable()> _
Public Class SingleFileResourceDescriptor
  Implements IResourceDescriptor

  Private Const BUFFER_SIZE As Integer = 1024

  Private _ExpectedSize As Long
  Private _FullRelativeUri As String
  Private _Hashsum() As Byte

  Public Sub New(fullFileName As String, pathToSnapshot As String)
    Dim resourceFileFullPath As String = Path.GetFullPath(fullFileName)
    ' Both "C:\snap" and "C:\snap\" become "C:\snap\", so the prefix test below rejects a sibling
    ' such as "C:\snapshot2\a.txt".
    pathToSnapshot = Path.GetFullPath(pathToSnapshot).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar

    ' The comparison ignores case, so "C:\SNAP\a.txt" is still accepted under "C:\snap\".
    If Not resourceFileFullPath.StartsWith(pathToSnapshot, StringComparison.OrdinalIgnoreCase) Then
      Diagnostics.DiagnosticsServices.DiagnosticsLogging.Warn(CALNENIX.Diagnostics.DiagnosticsEventCategory.SecuredSystem, "The path to the resource does not match the path to the snapshot. This can cause dangerous problems. Snapshot path: {0}. File full path: {1}.", pathToSnapshot, resourceFileFullPath)
      Throw New InvalidDataException(String.Format("Resource path {0} is outside of the snapshot folder {1}.", resourceFileFullPath, pathToSnapshot))
    End If

    ' Cutting off the root turns "C:\snap\sub\a.txt" into "sub\a.txt", which keeps the platform's
    ' separator.
    Me._FullRelativeUri = resourceFileFullPath.Substring(pathToSnapshot.Length)

    ' Size and hash come from one open stream, so both describe the same file contents.
    Using fStr As New FileStream(resourceFileFullPath, FileMode.Open, FileAccess.Read, FileShare.Read)
      Me._ExpectedSize = fStr.Length

      Dim hashAlgorithm = MD5.Create
      ' ComputeHash reads from the stream's start to its end, giving a 16-byte digest.
      Me._Hashsum = hashAlgorithm.ComputeHash(fStr)
    End Using

  End Sub

  ''' <summary>
  ''' Reports the size of the resource in bytes. 
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public ReadOnly Property ExpectedSize As Long Implements IResourceDescriptor.ExpectedSize
    Get
      Return Me._ExpectedSize
    End Get
  End Property


  Public ReadOnly Property FullRelativeUri() As String Implements IResourceDescriptor.FullRelativeUri
    Get
      Return Me._FullRelativeUri
    End Get
  End Property


  Public ReadOnly Property Hashsum As Byte() Implements IResourceDescriptor.Hashsum
    Get
      Return Me._Hashsum
    End Get
  End Property


  Public Sub DeserializeAssociatedResource(binaryReader As BinaryReader, snapshotDescriptor As SnapshotDescriptor, resourceDiscoveryStrategy As IResourceDiscoveryStrategy) Implements IResourceDescriptor.DeserializeAssociatedResource
    Dim resourcePath As String = resourceDiscoveryStrategy.GetResourcePath(snapshotDescriptor, Me)
    Dim snapshotFullPath As String = Path.GetFullPath(resourceDiscoveryStrategy.GetPathToSnapshot(snapshotDescriptor)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
    ' This runs the same rooted-prefix check as the constructor, and it comes before any file is
    ' deleted or created.
    If Not Path.GetFullPath(resourcePath).StartsWith(snapshotFullPath, StringComparison.OrdinalIgnoreCase) Then
      Throw New InvalidDataException(String.Format("Resource path {0} is outside of the snapshot folder {1}.", resourcePath, snapshotFullPath))
    End If
    If File.Exists(resourcePath) Then
      ' Resetting the attributes lets a read-only file be deleted.
      File.SetAttributes(resourcePath, FileAttributes.Normal)
      File.Delete(resourcePath)
    End If
    If Not Directory.Exists(Path.GetDirectoryName(resourcePath)) Then
      Directory.CreateDirectory(Path.GetDirectoryName(resourcePath))
    End If

    Dim sizeOfStream As Long
    ' CreateNew fails if the file exists, which is why any existing file is removed first.
    Using fStr As New FileStream(resourcePath, FileMode.CreateNew, FileAccess.Write, FileShare.None)
      ' This reads the 8-byte length prefix that SerializeAssociatedResource writes. Exactly that
      ' many bytes are then copied, leaving the reader at the next record.
      sizeOfStream = binaryReader.ReadInt64()
      GeneralUtilityFunctions.CopyStreamToStream(binaryReader.BaseStream, fStr, sizeOfStream)
    End Using

  End Sub


  Public Sub SerializeAssociatedResource(binaryWriter As BinaryWriter, snapshotDescriptor As SnapshotDescriptor, resourceDiscoveryStrategy As IResourceDiscoveryStrategy) Implements IResourceDescriptor.SerializeAssociatedResource
    Dim resourcePath As String = resourceDiscoveryStrategy.GetResourcePath(snapshotDescriptor, Me)
    If Not File.Exists(resourcePath) Then
      Throw New ResourceNotFoundException(Nothing, "Resource {0} not found.", resourcePath)
    End If
    Using fStr As New FileStream(resourcePath, FileMode.Open, FileAccess.Read, FileShare.Read)
      ' fStr.Length is a Long, so this writes the 8-byte Int64 that ReadInt64 expects.
      binaryWriter.Write(fStr.Length)
      GeneralUtilityFunctions.CopyStreamToStream(fStr, binaryWriter.BaseStream)
    End Using
  End Sub

  Protected Function InlineAssignHelper(Of T)(ByRef Target As T, ByVal Value As T) As T
    Target = Value
    Return Value
  End Function
End Class
End Namespace
