' Lays out screen files under StorageRoot, Snapshot and Config, then drives the server's screen
' messages through TestEnvironment.Send. Base-layer files sit in Forms, and custom-layer files sit
' in Forms\Custom. The tests cover an on-demand download that returns nothing once the client's
' hash matches, the list of forms, and publishing by upload followed by information and download
' requests. They also check that screen names and folders reaching outside the screen folder are
' refused, and that an information request for one layer lists only that layer.
Imports System.IO
Imports CALNENIX.Enumerations.Configuration
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload
Imports CALNENIX.Server.BusinessMessages.OnDemandScreens
Imports CALNENIX.Server.BusinessMessages.PublishingServices

''' <summary>
''' Screens kept in the auto-updater storage of the seat's installation: on-demand download, list of forms, publishing.
''' </summary>
<TestFixture()> Public Class ScreenTests

  Private Shared Function FormsFolder(ByVal ParamArray parts() As String) As String
    ' The parts are appended after the fixed prefix. For example, FormsFolder("Forms", "Custom")
    ' yields StorageRoot\Snapshot\Config\Forms\Custom.
    Return Path.Combine({TestEnvironment.StorageRoot, TestEnvironment.Snapshot, "Config"}.Concat(parts).ToArray())
  End Function

  <Test()> Public Sub OnDemandScreenDownloadsOnceAndTheCachedCopyMatchesAfterwards()
    Dim folder = FormsFolder("Forms", "Custom")
    Directory.CreateDirectory(folder)
    Dim assembly = New Byte() {77, 90, 144, 0, 3, 0, 0, 0, 4}
    File.WriteAllBytes(Path.Combine(folder, "Orders.dll"), assembly)
    ' A .ruleapp file with the same base name as the .dll comes back in WorkflowRules.
    File.WriteAllBytes(Path.Combine(folder, "Orders.ruleapp"), New Byte() {1, 2, 3})

    Dim first = CType(TestEnvironment.Send(New OnDemandScreenDownloadRequest("Orders", "Config\Forms\Custom", TestEnvironment.Seat(Users.Login))), OnDemandScreenDownloadResponse)
    CollectionAssert.AreEqual(assembly, first.ScreenAssembly)
    CollectionAssert.AreEqual(New Byte() {1, 2, 3}, first.WorkflowRules)

    ' the client keeps the bytes as its local copy and sends that file's hash next time
    Dim localCopy = Path.Combine(TestEnvironment.WorkFolder, "client-Orders.dll")
    File.WriteAllBytes(localCopy, first.ScreenAssembly)
    ' The client's copy holds the same bytes as the server file, so this hash matches. The second
    ' response therefore leaves ScreenAssembly as Nothing.
    Dim hash = New CALNENIX.Common.FileHash().CalculateFileHash(localCopy)
    Dim second = CType(TestEnvironment.Send(New OnDemandScreenDownloadRequest("Orders", "Config\Forms\Custom", TestEnvironment.Seat(Users.Login), hash)), OnDemandScreenDownloadResponse)
    Assert.IsNull(second.ScreenAssembly)

    Dim list = CType(TestEnvironment.Send(New FormFileListDownloadRequest(ConfigurationLayerType.Custom, TestEnvironment.Seat(Users.Login))), FormFileListDownloadResponse)
    ' The list holds the base name without an extension, and the .ruleapp file adds no second
    ' entry.
    CollectionAssert.AreEqual(New String() {"Orders"}, list.ListOfForms)
  End Sub

  <Test()> Public Sub PublishedScreenIsListedAndDownloadedBackFromTheCustomLayer()
    Dim definition = Global.System.Text.Encoding.UTF8.GetBytes("<Screen Name='Members'/>")
    Dim dll = New Byte() {77, 90, 1, 2}
    ' Two uploads under the same ScreenName but with different FileType values store the
    ' definition and the assembly side by side in the custom layer.
    TestEnvironment.Send(New ScreenUploadRequest() With {.ScreenName = "Members", .FileType = ScreenFileType.xml, .Content = definition, .PublishingSource = PublishingSourceType.WinForms})
    TestEnvironment.Send(New ScreenUploadRequest() With {.ScreenName = "Members", .FileType = ScreenFileType.dll, .Content = dll, .PublishingSource = PublishingSourceType.WinForms})
    CollectionAssert.AreEqual(definition, File.ReadAllBytes(FormsFolder("Forms", "Custom", "Members.xml")))

    Dim info = CType(TestEnvironment.Send(New ScreenInformationRequest() With {.IncludeHashsum = True, .PublishingSource = PublishingSourceType.WinForms}), ScreenInformationResponse).ScreenInfo
    Dim row = info.Tables("SCREENINFO").Select("SCREENNAME = 'Members'").Single()
    Assert.AreEqual("C", row("LAYER"))
    ' BitConverter.ToString produces upper-case hex pairs joined by hyphens. The stored hash is of
    ' the uploaded dll, not of the xml definition.
    Assert.AreEqual(BitConverter.ToString(System.Security.Cryptography.MD5.Create().ComputeHash(dll)), row("HASHSUM"))

    Dim download = CType(TestEnvironment.Send(New ScreenDownloadRequest() With {.ScreenName = "Members", .PublishingSource = PublishingSourceType.WinForms}), ScreenDownloadResponse)
    CollectionAssert.AreEqual(definition, download.ScreenDefinition)
    Assert.AreEqual(ConfigurationLayerType.Custom, download.ConfigurationLayerType)
  End Sub

  <Test()> Public Sub ScreenDownloadsReadNoFileOutsideTheScreenFolder()
    File.WriteAllText(Path.Combine(TestEnvironment.WorkFolder, "Notes.XML"), "<Notes/>")
    File.WriteAllBytes(Path.Combine(TestEnvironment.WorkFolder, "Notes.dll"), New Byte() {77, 90})
    ' This gives eight ".." segments followed by Notes, which climbs well above the screen folder
    ' to test the relative-path escape. The next line also tries an absolute path into the work
    ' folder.
    Dim upward = String.Join(Path.DirectorySeparatorChar, Enumerable.Repeat("..", 8)) & Path.DirectorySeparatorChar & "Notes"
    For Each name In New String() {upward, Path.Combine(TestEnvironment.WorkFolder, "Notes")}
      Assert.Throws(Of IOOperationException)(Sub() TestEnvironment.Send(New ScreenDownloadRequest() With {.ScreenName = name, .PublishingSource = PublishingSourceType.WinForms}), name)
    Next
    ' A folder argument that climbs out is refused with UnauthorizedAccessException, while a
    ' screen name that escapes raises IOOperationException.
    Assert.Throws(Of UnauthorizedAccessException)(Sub() TestEnvironment.Send(New OnDemandScreenDownloadRequest("Notes", "..\..\..\..\..", TestEnvironment.Seat(Users.Login))))
  End Sub

  <Test()> Public Sub ScreenInformationOfOneLayerListsThatLayersScreensOnly()
    Directory.CreateDirectory(FormsFolder("Forms", "Custom"))
    File.WriteAllText(FormsFolder("Forms", "Roster.xml"), "<Screen/>")
    File.WriteAllText(FormsFolder("Forms", "Custom", "Ledger.xml"), "<Screen/>")
    ' Each row becomes a "LAYER:SCREENNAME" string, so the Roster file in Forms appears as
    ' "B:Roster".
    Dim listed = Function(layer As ConfigurationLayerType) CType(TestEnvironment.Send(New ScreenInformationRequest() With {.ScreenType = layer, .PublishingSource = PublishingSourceType.WinForms}), ScreenInformationResponse).ScreenInfo.Tables("SCREENINFO").Select().Select(Function(r) r("LAYER") & ":" & r("SCREENNAME")).ToArray()
    CollectionAssert.Contains(listed(ConfigurationLayerType.Base), "B:Roster")
    ' Asking for one layer must not bring in screens from the other. Base returns no "C:" rows,
    ' and Custom returns no "B:" rows.
    Assert.That(listed(ConfigurationLayerType.Base), Has.None.StartsWith("C:"))
    CollectionAssert.Contains(listed(ConfigurationLayerType.Custom), "C:Ledger")
    Assert.That(listed(ConfigurationLayerType.Custom), Has.None.StartsWith("B:"))
  End Sub
End Class
