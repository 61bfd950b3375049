' Tests snapshot discovery and packing against a throwaway folder tree that is built in the temp
' directory before each test and deleted after it. BasicMilerelResourceDiscoveryStrategy is rooted
' at that folder and scans a named snapshot subfolder. It returns a dictionary keyed by paths
' relative to the snapshot. The tests check which files are kept, that the case of an extension
' does not matter, that a trailing separator on the snapshot name leaves keys whole, and that only
' changed files show as mismatching. BasicResourcePackingStrategy writes the found descriptors to
' a stream and unpacks them into a second snapshot, whose file contents are then compared.
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition
Imports CALNENIX.Server.ResourceStorage.FileSystemStorage

''' <summary>The auto-updater's snapshot storage: discovery over a folder tree and packing of the found files.</summary>
<TestFixture()> Public Class ResourceStorageTests

    ''' <summary>
    ''' A fresh GUID-named folder for each test, so runs never share files.
    ''' </summary>
    Private _Root As String

    ''' <summary>
    ''' Builds one snapshot, 13.FullSnapshot, with .exe, .dll and .xml files at several depths.
    ''' </summary>
    <SetUp()> Public Sub CreateSnapshot()
        _Root = Path.Combine(Path.GetTempPath(), "calnenix-snap-" & Guid.NewGuid().ToString("N"))
        Dim snap As String = Path.Combine(_Root, "13.FullSnapshot")
        Directory.CreateDirectory(Path.Combine(snap, "Config", "Forms", "Custom"))
        Directory.CreateDirectory(Path.Combine(snap, "Config", "Themes"))
        File.WriteAllText(Path.Combine(snap, "Client.exe"), "client")
        ' readme.txt is the negative case: the discovery test expects it to be absent from the
        ' result.
        File.WriteAllText(Path.Combine(snap, "readme.txt"), "not delivered")
        File.WriteAllText(Path.Combine(snap, "Config", "Config.xml"), "<Configuration/>")
        File.WriteAllText(Path.Combine(snap, "Config", "Themes", "Blue.xml"), "<Theme/>")
        File.WriteAllText(Path.Combine(snap, "Config", "Forms", "Custom", "Orders.dll"), "orders")
        ' Orders.xml sits beside Orders.dll but is not in the expected discovery list, so this xml
        ' under Config\Forms\Custom is left out while the dll next to it is kept.
        File.WriteAllText(Path.Combine(snap, "Config", "Forms", "Custom", "Orders.xml"), "<Form/>")
    End Sub

    <TearDown()> Public Sub RemoveSnapshot()
        ' The recursive delete also removes the 14.Copy snapshot that the packing test creates
        ' under the same root.
        If Directory.Exists(_Root) Then Directory.Delete(_Root, True)
    End Sub

    <Test()> Public Sub DiscoveryFindsDeliveredFilesInSubFolders()
        Dim strategy As New BasicMilerelResourceDiscoveryStrategy(_Root)
        Dim found = strategy.ScanForAlwaysDeliveredResources(New SnapshotDescriptor("13.FullSnapshot"))
        ' Keys are sorted before comparing, so the dictionary's enumeration order does not matter.
        Dim names As New List(Of String)(found.Keys)
        names.Sort()
        ' Expected keys are built with Path.Combine, so their separator matches the one the
        ' platform uses in the result.
        Dim expected As New List(Of String) From {"Client.exe", Path.Combine("Config", "Config.xml"), Path.Combine("Config", "Forms", "Custom", "Orders.dll"), Path.Combine("Config", "Themes", "Blue.xml")}
        expected.Sort()
        CollectionAssert.AreEqual(expected, names)
    End Sub

    <Test()> Public Sub UpperCaseExtensionsAreDelivered()
        ' The file is added after SetUp, so only this test sees the upper-case extension.
        File.WriteAllText(Path.Combine(_Root, "13.FullSnapshot", "Tools.DLL"), "tools")
        Dim found = New BasicMilerelResourceDiscoveryStrategy(_Root).ScanForAlwaysDeliveredResources(New SnapshotDescriptor("13.FullSnapshot"))
        Assert.IsTrue(found.ContainsKey("Tools.DLL"))
    End Sub

    <Test()> Public Sub SnapshotPathWithTrailingSeparatorKeepsWholeNames()
        ' With a trailing separator on the snapshot name, the key must still be exactly
        ' Client.exe.
        Dim found = New BasicMilerelResourceDiscoveryStrategy(_Root).ScanForAlwaysDeliveredResources(New SnapshotDescriptor("13.FullSnapshot" & Path.DirectorySeparatorChar))
        Assert.IsTrue(found.ContainsKey("Client.exe"))
    End Sub

    <Test()> Public Sub OnlyChangedFilesAreListedAsMismatching()
        Dim strategy As New BasicMilerelResourceDiscoveryStrategy(_Root)
        Dim snapshot As New SnapshotDescriptor("13.FullSnapshot")
        Dim required = strategy.ScanForAlwaysDeliveredResources(snapshot)
        ' Right after the scan nothing differs, so the list starts empty.
        Assert.AreEqual(0, strategy.ListMismatchingAlwaysDeliveredResources(snapshot, required).Count)
        ' Rewriting the contents makes Client.exe, and only Client.exe, differ from its scanned
        ' descriptor.
        File.WriteAllText(Path.Combine(_Root, "13.FullSnapshot", "Client.exe"), "client v2")
        Dim mismatching = strategy.ListMismatchingAlwaysDeliveredResources(snapshot, required)
        CollectionAssert.AreEqual(New String() {"Client.exe"}, mismatching.Keys)
    End Sub

    <Test()> Public Sub PackedResourcesUnpackIntoAnotherSnapshotWithTheirBytes()
        Dim strategy As New BasicMilerelResourceDiscoveryStrategy(_Root)
        Dim source As New SnapshotDescriptor("13.FullSnapshot")
        Dim target As New SnapshotDescriptor("14.Copy")
        ' Descriptors of every discovered file in the source snapshot, turned into an array for
        ' PackResources.
        Dim descriptors = New List(Of IResourceDescriptor)(strategy.ScanForAlwaysDeliveredResources(source).Values).ToArray()
        Dim packer As New BasicResourcePackingStrategy()
        Using stream As New MemoryStream()
            packer.PackResources(New BinaryWriter(stream), descriptors, source, strategy)
            ' Rewinds the stream so that UnpackResources reads from the start of what was just
            ' written.
            stream.Position = 0
            ' Unpacking into 14.Copy creates that folder tree under the same root; one entry is
            ' expected back for each packed descriptor.
            Dim unpacked = packer.UnpackResources(New BinaryReader(stream), target, strategy)
            Assert.AreEqual(descriptors.Length, unpacked.Length)
        End Using
        ' These checks run after the Using block, so the files must already be on disk once
        ' unpacking returns.
        Assert.AreEqual("orders", File.ReadAllText(Path.Combine(_Root, "14.Copy", "Config", "Forms", "Custom", "Orders.dll")))
        Assert.AreEqual("client", File.ReadAllText(Path.Combine(_Root, "14.Copy", "Client.exe")))
    End Sub

    <Test()> Public Sub DiscoveryStrategyBuiltInFixtureRuns()
        ' Runs the library's own Test_ class self-check inside this fixture.
        Call New Test_BasicMilerelResourceDiscoveryStrategy().CheckBasicThings()
    End Sub

End Class
