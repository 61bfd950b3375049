Imports System.Xml
Imports CALNENIX.AutoUpdater.OnDemand
Imports CALNENIX.Messaging.Delivery
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition

Namespace AutoUpdater.OnDemand
    ''' <summary>
    ''' Installs <see cref="MilerelOnDemandFileProvider"/> as the global on-demand file provider. Its
    ''' element names the local storage root (a relative one is taken from the current directory) and
    ''' the snapshot (the application instance's relative uri): &lt;StorageRootFolder&gt; and
    ''' &lt;SnapshotRelativeUri&gt;. Files are asked for through the delivery processor in place, so
    ''' it runs after the client authentication proxy.
    ''' </summary>
    Public Class MilerelOnDemandFileProviderSetupStrategy
        Implements CALNENIX.ExecutionEnvironment.IConfigurableSetupStrategy

        Public Sub SetUp(xmlNode As XmlNode) Implements CALNENIX.ExecutionEnvironment.IConfigurableSetupStrategy.SetUp
            Dim resourceDiscoveryStrategy As New CALNENIX.Server.ResourceStorage.FileSystemStorage.BasicMilerelResourceDiscoveryStrategy(System.IO.Path.GetFullPath(xmlNode.SelectSingleNode("./StorageRootFolder").InnerText))
            Dim snapshotDescriptor As New SnapshotDescriptor(xmlNode.SelectSingleNode("./SnapshotRelativeUri").InnerText)
            GlobalOnDemandFileProviderContainer.OnDemandFileProvider = New MilerelOnDemandFileProvider(resourceDiscoveryStrategy, snapshotDescriptor, GlobalMessageDeliveryStrategyContainer.MessageProcessor)
        End Sub
    End Class
End Namespace
