' Runs the update conversation between a client and the server's file storage through the shared
' message processor: listing applications, listing always-delivered resources, comparing them with
' the client's copy, downloading and unpacking a packed chunk, and fetching single files on
' demand. MakeStorage lays out one snapshot folder on each side before the tests. The server holds
' version-2 files plus a readme and an extra file. The client holds an identical App.exe and an
' outdated Lib.dll. The on-demand test rewrites a server file, so tests that run after it see the
' changed content.
Imports CALNENIX.AutoUpdater.OnDemand
Imports CALNENIX.Messaging.Delivery
Imports CALNENIX.Server.ResourceStorage.AutoUpdaterMessages
Imports CALNENIX.Server.ResourceStorage.FileSystemStorage
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition

''' <summary>
''' The launcher's conversation with the server's storage (AutoUpdater.StorageRootFolder/&lt;app instance uri&gt;):
''' application list, always-delivered resources against the client's own copy, download, and single files on demand.
''' </summary>
<TestFixture()> Public Class AutoUpdaterTests

  Private Shared Function ServerFile(ByVal relativePath As String) As String
    ' The path is relative to one app instance's folder. For example, "Lib.dll" ends up under
    ' StorageRoot, then the Snapshot folders, then Lib.dll.
    Return Path.Combine(TestEnvironment.StorageRoot, TestEnvironment.Snapshot, relativePath)
  End Function

  Private Shared Function ClientFile(ByVal relativePath As String) As String
    Return Path.Combine(TestEnvironment.ClientRoot, TestEnvironment.Snapshot, relativePath)
  End Function

  Private Shared Sub Write(ByVal fileName As String, ByVal content As String)
    ' Parent folders are created first, because nested paths such as Config/Forms are written and
    ' WriteAllText does not create folders.
    Directory.CreateDirectory(Path.GetDirectoryName(fileName))
    File.WriteAllText(fileName, content)
  End Sub

  <TestFixtureSetUp()> Public Sub MakeStorage()
    Write(ServerFile("App.exe"), "app v2")
    Write(ServerFile("Lib.dll"), "lib v2")
    Write(ServerFile("readme.txt"), "not delivered")
    Write(ServerFile(Path.Combine("Config", "Settings.xml")), "<settings/>")
    Write(ServerFile(Path.Combine("Config", "Forms", "Form1.dll")), "form v2")
    Write(ServerFile(Path.Combine("Extra", "OnDemand.txt")), "on demand")
    ' The client starts with a matching App.exe and a differing Lib.dll, which fixes the mismatch
    ' set the download test expects.
    Write(ClientFile("App.exe"), "app v2")
    Write(ClientFile("Lib.dll"), "lib v1")
  End Sub

  <Test()> Public Sub ClientListsItsApplications()
    Dim reply = GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New ApplicationListRequest() With {.AssociationName = TestEnvironment.Association, .AppTypeName = TestEnvironment.AppType})
    Dim info = CType(reply, ApplicationListResponse).InstallationInfo
    Assert.AreEqual(TestEnvironment.Snapshot, info.DataTable_AppInstance(0).FullRelativeUri)
    ' An empty connection string and no salt rows show that the list reply carries none of the
    ' installation's secrets.
    Assert.AreEqual("", info.DataTable_Database(0).ConnectionString)
    Assert.AreEqual(0, info.DataTable_Salt.Count)
  End Sub

  ''' <summary>The server lists what every client gets; the client downloads what differs from its copy.</summary>
  <Test()> Public Sub ClientDownloadsTheAlwaysDeliveredResourcesItLacks()
    Dim seat = TestEnvironment.Seat(Users.Login)
    Dim listed = CType(GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New ListAlwaysDeliveredResourcesRequest() With {.SeatInformation = seat}), ListAlwaysDeliveredResourcesResponse).AlwaysDeliveredResources
    ' readme.txt and Extra/OnDemand.txt exist on the server but are not listed, so the
    ' always-delivered set is narrower than the folder's contents.
    CollectionAssert.AreEquivalent(New String() {"App.exe", "Lib.dll", Path.Combine("Config", "Settings.xml"), Path.Combine("Config", "Forms", "Form1.dll")}, listed.Keys)

    Dim snapshot As New SnapshotDescriptor(TestEnvironment.Snapshot)
    Dim clientStorage As New BasicMilerelResourceDiscoveryStrategy(TestEnvironment.ClientRoot)
    ' App.exe drops out because its content already matches the server's copy.
    Dim missing = clientStorage.ListMismatchingAlwaysDeliveredResources(snapshot, listed)
    CollectionAssert.AreEquivalent(New String() {"Lib.dll", Path.Combine("Config", "Settings.xml"), Path.Combine("Config", "Forms", "Form1.dll")}, missing.Keys)

    Dim download = CType(GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New DownloadResourceRequest() With {.SeatInformation = seat, .ResourceDescriptors = missing.Values.ToArray()}), DownloadResourceResponse)
    ' Unpacking writes each packed resource into the client's snapshot folder, so the same
    ' comparison afterwards finds nothing.
    Call New BasicResourcePackingStrategy().UnpackResources(New BinaryReader(New MemoryStream(download.Chunk)), snapshot, clientStorage)
    Assert.AreEqual("lib v2", File.ReadAllText(ClientFile("Lib.dll")))
    Assert.AreEqual("form v2", File.ReadAllText(ClientFile(Path.Combine("Config", "Forms", "Form1.dll"))))
    Assert.AreEqual(0, clientStorage.ListMismatchingAlwaysDeliveredResources(snapshot, listed).Count)
  End Sub

  ''' <summary>The on-demand provider installed from the client's configuration fetches a file the client lacks.</summary>
  <Test()> Public Sub OnDemandProviderFetchesAFileTheClientLacks()
    Dim provider = GlobalOnDemandFileProviderContainer.OnDemandFileProvider
    Assert.IsTrue(provider.UpdateFile(ClientFile(Path.Combine("Extra", "OnDemand.txt"))))
    Assert.AreEqual("on demand", File.ReadAllText(ClientFile(Path.Combine("Extra", "OnDemand.txt"))))

    Write(ServerFile(Path.Combine("Extra", "OnDemand.txt")), "changed on the server")
    Assert.IsTrue(provider.UpdateFile(ClientFile(Path.Combine("Extra", "OnDemand.txt"))))
    Assert.AreEqual("changed on the server", File.ReadAllText(ClientFile(Path.Combine("Extra", "OnDemand.txt"))))

    ' A file the server lacks gives False and leaves nothing on disk.
    Assert.IsFalse(provider.UpdateFile(ClientFile("NotOnTheServer.txt")))
    Assert.IsFalse(File.Exists(ClientFile("NotOnTheServer.txt")))
  End Sub
End Class
