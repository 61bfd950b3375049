' Describes one stored resource by its relative URI, a hash kept as raw bytes and an expected size
' in bytes, and lets the resource write or read its own content through binary streams.
Imports System.IO
Imports CALNENIX.Server
Imports CALNENIX.Server.ResourceStorage


Namespace Server.ResourceStorage.ResourceDefinition
    Public Interface IResourceDescriptor

        ReadOnly Property FullRelativeUri As String

        ReadOnly Property Hashsum As Byte()

        ReadOnly Property ExpectedSize As Long

        ''' <summary>
        ''' Both stream methods receive the snapshot and a discovery strategy, and that strategy can
        ''' map the pair to a path.
        ''' </summary>
        Sub SerializeAssociatedResource(
            ByVal binaryWriter As BinaryWriter,
            ByVal snapshotDescriptor As SnapshotDescriptor,
            ByVal resourceDiscoveryStrategy As IResourceDiscoveryStrategy
        )

        Sub DeserializeAssociatedResource(
            ByVal binaryReader As BinaryReader,
            ByVal snapshotDescriptor As SnapshotDescriptor,
            ByVal resourceDiscoveryStrategy As IResourceDiscoveryStrategy
        )


    End Interface

End Namespace
