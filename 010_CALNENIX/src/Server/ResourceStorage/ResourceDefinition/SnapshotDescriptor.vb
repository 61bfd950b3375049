' Identifies a snapshot by a relative URI fixed at construction; resource descriptors receive it
' when transferring associated resources.
Namespace Server.ResourceStorage.ResourceDefinition

  Public Class SnapshotDescriptor

    Public Sub New(ByVal fullRelativeUri As String)
      val_FullRelativeUri = fullRelativeUri
    End Sub

    Private val_FullRelativeUri As String

    Public ReadOnly Property FullRelativeUri As String
      Get
        Return val_FullRelativeUri
      End Get
    End Property

  End Class

End Namespace
