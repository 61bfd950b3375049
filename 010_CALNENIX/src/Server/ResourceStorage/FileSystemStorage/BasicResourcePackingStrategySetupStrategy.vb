Imports System.Runtime.Serialization.Formatters.Binary

Imports CALNENIX.Server.ResourceStorage.ResourceDefinition

Namespace Server.ResourceStorage.FileSystemStorage
''' <summary>
''' Setup strategy for a default implementation of resource package strategy.
''' </summary>
Public Class BasicResourcePackingStrategySetupStrategy
  Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy

  Public Sub SetUp() Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
    Dim aPackingStrategy As New BasicResourcePackingStrategy()
    GlobalResourcePackingStrategyContainer.ResourcePackingStrategy = aPackingStrategy
  End Sub

End Class
End Namespace
