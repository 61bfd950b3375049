' Describes a resource that is absent, implementing IResourceDescriptor with an expected size of
' zero, no hashsum and only the relative URI given at construction. Serializing or deserializing
' its associated resource always throws NotSupportedException. Any code that streams resource
' content must not be handed this descriptor.
Imports System.IO

Namespace Server.ResourceStorage.ResourceDefinition

  <Serializable()>
  Public Class AbsentResourceDescriptor
    Implements IResourceDescriptor

    Public Sub New(ByVal fullRelativeUri As String)
      val_FullRelativeUri = fullRelativeUri
    End Sub

#Region "IResourceDescriptor"

    Public ReadOnly Property ExpectedSize As Long Implements IResourceDescriptor.ExpectedSize
      Get
        Return 0
      End Get
    End Property

    Private val_FullRelativeUri As String

    Public ReadOnly Property FullRelativeUri As String Implements IResourceDescriptor.FullRelativeUri
      Get
        Return val_FullRelativeUri
      End Get
    End Property

    ''' <summary>
    ''' Returns Nothing rather than an empty array, so code that compares hashes must handle null.
    ''' </summary>
    Public ReadOnly Property Hashsum As Byte() Implements IResourceDescriptor.Hashsum
      Get
        Return Nothing
      End Get
    End Property

    ''' <summary>
    ''' There is no content to write or read for an absent resource, so both transfer methods throw.
    ''' </summary>
    Public Sub SerializeAssociatedResource(ByVal binaryWriter As System.IO.BinaryWriter, ByVal snapshotDescriptor As SnapshotDescriptor, ByVal resourceDiscoveryStrategy As IResourceDiscoveryStrategy) Implements IResourceDescriptor.SerializeAssociatedResource
      Throw New System.NotSupportedException
    End Sub

    Public Sub DeserializeAssociatedResource(ByVal binaryReader As System.IO.BinaryReader, ByVal snapshotDescriptor As SnapshotDescriptor, ByVal resourceDiscoveryStrategy As IResourceDiscoveryStrategy) Implements IResourceDescriptor.DeserializeAssociatedResource
      Throw New NotSupportedException
    End Sub

#End Region

  End Class

End Namespace
