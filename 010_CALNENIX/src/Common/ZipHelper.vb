' Packs the files of one folder into an in-memory zip archive, and an NUnit fixture checks that
' behavior. CompressFolder checks the folder and the compression level. It takes the file list
' from the caller's map or, failing that, from the folder itself, and writes one entry per file
' through CreateEntry. The test builds a temporary folder, compresses it, then names a file that
' was never written.
Imports ICSharpCode.SharpZipLib.Zip
Imports CALNENIX.Shared.Algorithms
Imports NUnit.Framework

Namespace Common
  Public NotInheritable Class ZipHelper

    ''' <summary>
    ''' Keys are file names relative to folderPath and values are the names stored in the archive. A
    ''' null or empty map means every top-level file under its own name. The caller owns the
    ''' returned stream.
    ''' </summary>
    Public Shared Function CompressFolder(ByVal folderPath As String, Optional fileNames As IDictionary(Of String, String) = Nothing, Optional ByVal compressionLevel As Integer = 0) As IO.MemoryStream

      If Not IO.Directory.Exists(folderPath) Then
        Throw New IO.IOException(String.Format("Folder {0} not found", folderPath))
      End If

      If compressionLevel < 0 OrElse compressionLevel > 9 Then
        Throw New ArgumentException("CompressionLevel value must be between 0 and 9")
      End If

      Dim outputMemStream = New IO.MemoryStream()
      Using zipStream As New ZipOutputStream(outputMemStream)
        ' Without this, the end of the Using block would also close outputMemStream and leave
        ' nothing readable to return.
        zipStream.IsStreamOwner = False
        zipStream.SetLevel(compressionLevel)

        If fileNames Is Nothing OrElse fileNames.Count = 0 Then
          fileNames = GetFileNames(folderPath)
        End If

        For Each file As String In fileNames.Keys
          Dim filePath As String = IO.Path.Combine(folderPath, file)

          ' One missing file aborts the whole call, so no partial archive is ever returned.
          If Not IO.File.Exists(filePath) Then
            Throw New IO.IOException(String.Format("File {0} not found", filePath))
          End If

          Dim fileName As Object = fileNames.Item(file)
          Dim newEntry As ZipEntry = CreateEntry(CStr(fileName), filePath)

          zipStream.PutNextEntry(newEntry)

          Using fs As IO.FileStream = IO.File.OpenRead(filePath)
            GeneralUtilityFunctions.CopyStreamToStream(fs, zipStream)
          End Using

          zipStream.CloseEntry()
        Next
        zipStream.Finish()
      End Using
      ' Rewinds from the end, where writing stopped, so the caller's first read starts at the
      ' archive's first byte.
      outputMemStream.Seek(0, IO.SeekOrigin.Begin)
      Return outputMemStream
    End Function

    Private Shared Function GetFileNames(ByVal folderPath As String) As IDictionary(Of String, String)
      ' Lists only files directly in the folder, not subfolders, and maps each to itself; for
      ' example, data\a.txt gives key and value a.txt.
      Return IO.Directory.GetFiles(folderPath).Select(Function(filePath) IO.Path.GetFileName(filePath)).ToDictionary(Function(fileName) fileName, Function(fileName) fileName)
    End Function

    Private Shared Function CreateEntry(ByVal fileAlias As String, ByVal filePath As String) As ZipEntry
      Dim zeName As String = ZipEntry.CleanName(fileAlias)

      Dim ze As New ZipEntry(zeName)
      Dim fi As New IO.FileInfo(filePath)

      ' Stamps the entry with the source file's last write time and length rather than the time of
      ' archiving.
      ze.DateTime = fi.LastWriteTime
      ze.Size = fi.Length
      Return ze
    End Function
  End Class

  <TestFixture()>
  Public Class ZipHelperTests

    <ExpectedException(GetType(IO.IOException))> <Test()>
    Public Sub TestCompressFolder()

      Dim fileNames As IDictionary(Of String, String)
      ' Ticks gives a new folder name, relative to the current directory, on each run.
      Dim testFolder As String = DateTime.Now.Ticks.ToString

      Try

        Dim zipPath As String = testFolder & IO.Path.DirectorySeparatorChar & "folder.zip"


        fileNames = CreateFolderStructure(testFolder)

        Using outputMemStream As IO.MemoryStream = ZipHelper.CompressFolder(testFolder, fileNames)

          Assert.IsNotNull(outputMemStream)

          Dim byteArray As Byte() = outputMemStream.ToArray()
          Assert.IsNotNull(byteArray)
          Assert.Greater(byteArray.Length, 0)

          System.IO.File.WriteAllBytes(zipPath, byteArray)

        End Using

        Assert.IsTrue(IO.File.Exists(zipPath))

        Dim fi As New IO.FileInfo(zipPath)
        Assert.IsTrue(fi.Length = 358)

        'Raises exception
        fileNames.Add("4.txt", "FileName4.txt")
        ' 4.txt is in the map but was never written, so CompressFolder's existence check throws
        ' the IOException that the attribute expects.
        ZipHelper.CompressFolder(testFolder, fileNames)

      Finally
        ' Runs even after the expected exception and removes the folder, its three files and the
        ' written zip.
        DeleteFolder(testFolder)
      End Try


    End Sub

    ''' <summary>
    ''' Each file gets an alias, so archive entries are named FileName1.txt to FileName3.txt rather
    ''' than after the files on disk.
    ''' </summary>
    Private Function CreateFolderStructure(folderName As String) As IDictionary(Of String, String)

      Dim fileNames As IDictionary(Of String, String) = New Dictionary(Of String, String)

      IO.Directory.CreateDirectory(folderName)

      Dim filePath1 As String = folderName & IO.Path.DirectorySeparatorChar & "1.txt"
      System.IO.File.WriteAllText(filePath1, "file1")
      fileNames.Add("1.txt", "FileName1.txt")

      Dim filePath2 As String = folderName & IO.Path.DirectorySeparatorChar & "2.txt"
      System.IO.File.WriteAllText(filePath2, "file2")
      fileNames.Add("2.txt", "FileName2.txt")

      Dim filePath3 As String = folderName & IO.Path.DirectorySeparatorChar & "3.txt"
      System.IO.File.WriteAllText(filePath3, "file3")
      fileNames.Add("3.txt", "FileName3.txt")

      Return fileNames

    End Function

    Private Sub DeleteFolder(folderName As String)
      If System.IO.Directory.Exists(folderName) Then
        System.IO.Directory.Delete(folderName, True)
      End If
    End Sub

  End Class
End Namespace
