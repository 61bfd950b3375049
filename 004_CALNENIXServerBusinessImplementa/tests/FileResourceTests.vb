' Uploads, existence checks and merges of file resources all go through TestEnvironment.Send. The
' tests then read the resulting files straight from disk under WorkFolder/uploads/<database>/img
' or doc, the folders the server config names Images and Documents. Upload and Exists wrap the
' request messages, and DocumentsRoot returns the on-disk root of the Documents type. All tests
' share these folders.
Imports System.IO
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload

''' <summary>
''' File resources under the upload roots named in the installation's server config.
''' </summary>
<TestFixture()> Public Class FileResourceTests

  ''' <summary>
  ''' Overwrite defaults to False, so a second upload to the same name is expected to fail with
  ''' IOOperationException.
  ''' </summary>
  Private Shared Sub Upload(ByVal type As UploadResourceType, ByVal name As String, ByVal text As String, Optional ByVal overwrite As Boolean = False)
    TestEnvironment.Send(New UploadResourceRequest() With {.ResourceType = type, .FullRelativeName = name,
      .Content = Global.System.Text.Encoding.UTF8.GetBytes(text), .Overwrite = overwrite})
  End Sub

  ''' <summary>
  ''' Here FullRelativeName holds only the folder and ResourceName holds the file. Upload, by
  ''' contrast, puts the whole relative path in FullRelativeName.
  ''' </summary>
  Private Shared Function Exists(ByVal type As UploadResourceType, ByVal folder As String, ByVal name As String) As Boolean
    Return CType(TestEnvironment.Send(New ResourceExistRequest() With {.ResourceType = type, .FullRelativeName = folder,
      .ResourceName = name}), ResourceExistResponse).resourceExist
  End Function

  Private Shared Function DocumentsRoot() As String
    Return Path.Combine(TestEnvironment.WorkFolder, "uploads", TestEnvironment.DatabaseName, "doc")
  End Function

  <Test()> Public Sub UploadedFileExistsAndMergeMovesItToTheRetainedFolder()
    Upload(UploadResourceType.Images, Path.Combine("C100", "photo.jpg"), "jpeg bytes")
    Assert.AreEqual("jpeg bytes", File.ReadAllText(Path.Combine(TestEnvironment.WorkFolder, "uploads", TestEnvironment.DatabaseName, "img", "C100", "photo.jpg")))
    Assert.IsTrue(Exists(UploadResourceType.Images, "C100", "photo.jpg"))
    Assert.IsFalse(Exists(UploadResourceType.Documents, "C100", "photo.jpg"))

    Upload(UploadResourceType.Documents, Path.Combine("C200", "letter.pdf"), "duplicate's letter")
    Dim data As New DataTable()
    ' The merge request takes a DataTable. Per row, its columns name the duplicate customer's
    ' folder and file, the folder to retain, and the upload root type by name.
    For Each column In New String() {"TRANSFER_ID", "ORIGINAL_DOC_ID", "DUPLICATE_CUSTOMER_FOLDER", "DUPLICATE_CUSTOMER_FILE_NAME", "RETAIN_CUSTOMER_FOLDER", "UPLOAD_ROOT"}
      data.Columns.Add(column)
    Next
    ' Row 1 names the file uploaded just above, so it is expected to move from C200 to C100 and be
    ' marked Y. Row 2 names a file that was never uploaded and is expected to come back N.
    data.Rows.Add("1", "10", "C200", "letter.pdf", "C100", "Documents")
    data.Rows.Add("2", "11", "C200", "missing.pdf", "C100", "Documents")
    Dim result = CType(TestEnvironment.Send(New MergeResourcesRequest() With {.MergeData = data}), MergeResourcesResponse).ResultData

    Assert.AreEqual("Y", result.Rows(0)("MERGED"))
    Assert.AreEqual("N", result.Rows(1)("MERGED"))
    Assert.AreEqual("duplicate's letter", File.ReadAllText(Path.Combine(DocumentsRoot(), "C100", "letter.pdf")))
    Assert.IsFalse(File.Exists(Path.Combine(DocumentsRoot(), "C200", "letter.pdf")))
  End Sub

  <Test()> Public Sub ExistingFileIsKeptUnlessOverwriteIsAsked()
    Upload(UploadResourceType.Images, "logo.png", "first")
    ' The same name without overwrite throws, while the later upload with overwrite True replaces
    ' the content, so the file ends up holding the last text.
    Assert.Throws(Of IOOperationException)(Sub() Upload(UploadResourceType.Images, "logo.png", "second"))
    Upload(UploadResourceType.Images, "logo.png", "third", True)
    Assert.AreEqual("third", File.ReadAllText(Path.Combine(TestEnvironment.WorkFolder, "uploads", TestEnvironment.DatabaseName, "img", "logo.png")))
  End Sub

  <Test()> Public Sub PathsLeavingTheUploadRootAreRefused()
    ' A relative name that starts with .. would resolve outside the Images root, so the upload is
    ' expected to be rejected with an exception instead of written.
    Assert.Throws(Of IOOperationException)(Sub() Upload(UploadResourceType.Images, Path.Combine("..", "escaped.txt"), "x"))
  End Sub
End Class
