' Writes an array of resource descriptors to a binary stream and reads them back as an array. Both
' directions pass the same snapshot and discovery strategy that each descriptor's own serialize
' and deserialize calls take.
Imports CALNENIX.Server.ResourceStorage
Imports System.IO

Namespace Server.ResourceStorage.ResourceDefinition
    Public Interface IResourcePackingStrategy

        Sub PackResources(
            ByVal binaryWriter As BinaryWriter,
            ByVal resourceDescriptors() As IResourceDescriptor,
            ByVal snapshotDescriptor As SnapshotDescriptor,
            ByVal resourceDiscoveryStrategy As IResourceDiscoveryStrategy)

        Function UnpackResources(
            ByVal binaryReader As BinaryReader,
            ByVal snapshotDescriptor As SnapshotDescriptor,
            ByVal resourceDiscoveryStrategy As IResourceDiscoveryStrategy
            ) As IResourceDescriptor()

    End Interface
End Namespace
