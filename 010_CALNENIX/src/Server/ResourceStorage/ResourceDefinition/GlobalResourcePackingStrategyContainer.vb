' Holds one process-wide IResourcePackingStrategy in a shared field. It is Nothing until some code
' assigns it, so readers get Nothing before setup. The private constructor allows access only
' through the shared property.
Imports CALNENIX.ApplicationSettings

Namespace Server.ResourceStorage.ResourceDefinition

  Public NotInheritable Class GlobalResourcePackingStrategyContainer

    ' this class cannot be instantiated
    Private Sub New()
    End Sub

    Private Shared val_ResourcePackingStrategy As IResourcePackingStrategy

    Public Shared Property ResourcePackingStrategy() As IResourcePackingStrategy
      <System.Diagnostics.DebuggerStepThrough()>
      Get
        Return val_ResourcePackingStrategy
      End Get
      <System.Diagnostics.DebuggerStepThrough()>
      Set(ByVal value As IResourcePackingStrategy)
        val_ResourcePackingStrategy = value
      End Set
    End Property

  End Class

End Namespace
