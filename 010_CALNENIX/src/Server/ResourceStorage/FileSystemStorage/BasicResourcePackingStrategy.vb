' Packs resources into one binary stream and unpacks them in the same way. First the whole
' descriptor array is written with BinaryFormatter, and then each descriptor appends its own
' resource bytes in array order. Unpacking must follow that order: it deserializes the array first
' and then lets each descriptor consume its own bytes from the same underlying stream. A nested
' binder limits which types the formatter may create while unpacking.
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

Imports CALNENIX.Server.ResourceStorage.ResourceDefinition

Namespace Server.ResourceStorage.FileSystemStorage
''' <summary>
''' Basic implementation of resource packing strategy. Just sequentially serializes all resources with binary formatter in order to deliver them.
''' Receives some resource descriptors and deliver all resources associated with them.
''' </summary>
Public Class BasicResourcePackingStrategy
  Implements CALNENIX.Server.ResourceStorage.ResourceDefinition.IResourcePackingStrategy

  Public Sub PackResources(binaryWriter As BinaryWriter, resourceDescriptors() As IResourceDescriptor, snapshotDescriptor As SnapshotDescriptor, resourceDiscoveryStrategy As IResourceDiscoveryStrategy) Implements IResourcePackingStrategy.PackResources
    Dim aFormatter As New BinaryFormatter()
    ' The array order fixes the order of the resource payloads that follow it in the stream.
    aFormatter.Serialize(binaryWriter.BaseStream, resourceDescriptors)
    For Each resourceDescriptor In resourceDescriptors
      resourceDescriptor.SerializeAssociatedResource(binaryWriter, snapshotDescriptor, resourceDiscoveryStrategy)
    Next
  End Sub

  Public Function UnpackResources(binaryReader As BinaryReader, snapshotDescriptor As SnapshotDescriptor, resourceDiscoveryStrategy As IResourceDiscoveryStrategy) As IResourceDescriptor() Implements IResourcePackingStrategy.UnpackResources
    Dim aFormatter As New BinaryFormatter()
    ' The binder restricts materialized types to descriptor types and a few simple value types
    ' named in the stream.
    aFormatter.Binder = New ResourceDescriptorBinder()
    Dim resourceDescriptors() As IResourceDescriptor = CType(aFormatter.Deserialize(binaryReader.BaseStream), IResourceDescriptor())
    ' Each descriptor must read exactly its own payload; reading too much or too little shifts
    ' every later descriptor.
    For Each resourceDescriptor In resourceDescriptors
      resourceDescriptor.DeserializeAssociatedResource(binaryReader, snapshotDescriptor, resourceDiscoveryStrategy)
    Next
    Return resourceDescriptors
  End Function

  Private NotInheritable Class ResourceDescriptorBinder
    Inherits SerializationBinder

    Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
      Dim aType As Type = Type.GetType(String.Format("{0}, {1}", typeName, assemblyName), False)
      If aType IsNot Nothing Then
        ' Arrays are checked by element type. For example, IResourceDescriptor() passes because
        ' its element implements IResourceDescriptor, and String() passes as well.
        Dim elementType As Type = If(aType.IsArray, aType.GetElementType(), aType)
        If GetType(IResourceDescriptor).IsAssignableFrom(elementType) OrElse elementType.IsPrimitive _
           OrElse elementType Is GetType(String) OrElse elementType Is GetType(Decimal) OrElse elementType Is GetType(Date) Then
          Return aType
        End If
      End If
      ' Unresolvable types and disallowed types both end here, so deserialization stops instead of
      ' handing Nothing back to the formatter.
      Throw New SerializationException(String.Format("Unexpected type in resource package: {0}, {1}", typeName, assemblyName))
    End Function
  End Class

End Class
End Namespace
