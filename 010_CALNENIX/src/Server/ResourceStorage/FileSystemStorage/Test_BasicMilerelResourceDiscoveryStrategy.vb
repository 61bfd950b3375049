' Builds a BasicMilerelResourceDiscoveryStrategy rooted at C:\. It scans the always-delivered
' resources of one snapshot and then compares that list against a second snapshot. There are no
' assertions, so the test passes as long as neither call throws.
Imports NUnit.Framework
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition
Imports CALNENIX.Server.ResourceStorage.FileSystemStorage

Namespace Server.ResourceStorage.FileSystemStorage
<TestFixture()> _
Public Class Test_BasicMilerelResourceDiscoveryStrategy

  <Test()> _
  Public Sub CheckBasicThings()
    Dim storageRootFolder As String = "C:\"
    Dim snapshotDescriptor As New SnapshotDescriptor("13.FullSnapshot")
    Dim snapshotDescriptorIncomplete As New SnapshotDescriptor("14.IncompleteSnapshot")
    Dim ListOfAlwaysDeliveredFiles As IDictionary(Of String, IResourceDescriptor)
    Dim aRediscoveryStrategy As BasicMilerelResourceDiscoveryStrategy
    aRediscoveryStrategy = New BasicMilerelResourceDiscoveryStrategy("C:\")

    ListOfAlwaysDeliveredFiles = aRediscoveryStrategy.ScanForAlwaysDeliveredResources(snapshotDescriptor)
    ' The full snapshot's list serves as the reference against which the incomplete snapshot is
    ' compared.
    Dim skiped = aRediscoveryStrategy.ListMismatchingAlwaysDeliveredResources(snapshotDescriptorIncomplete, ListOfAlwaysDeliveredFiles)
    Dim skiped2 = New Object
  End Sub

End Class
End Namespace
