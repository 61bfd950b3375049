' Maps snapshots and resources to path strings for a resource store rooted at StorageRootFolder.
' It scans a snapshot into a string-keyed map of descriptors, and it compares such a map against a
' required one to return the entries that do not match. It can also rescan a single descriptor
' into a fresh one. CleanGet and StorageRootFolder are read-write settings held by each strategy
' instance.
Imports System
Imports System.Collections.Generic

Imports CALNENIX.Server
Imports CALNENIX.Server.ResourceStorage
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition


Namespace Server.ResourceStorage.ResourceDefinition

    Public Interface IResourceDiscoveryStrategy

        Function GetResourcePath(snapshotDescriptor As SnapshotDescriptor,
                                resourceDescriptor As IResourceDescriptor) As String

        Function GetPathToSnapshot(snapshotDescriptor As SnapshotDescriptor) As String

        Function ScanForAlwaysDeliveredResources(ByVal snapshotDescriptor As SnapshotDescriptor) As IDictionary(Of String, IResourceDescriptor)

        Function ListMismatchingAlwaysDeliveredResources(ByVal snapshotDescriptor As SnapshotDescriptor, ByVal requiredResources As IDictionary(Of String, IResourceDescriptor)) As IDictionary(Of String, IResourceDescriptor)

        Function ScanResource(snapshotDescriptor As SnapshotDescriptor, resourceDescriptor As IResourceDescriptor) As IResourceDescriptor

        Property CleanGet As Boolean

        Property StorageRootFolder As String

    End Interface

End Namespace
