' Lists the resources a seat always receives. Unlike the download and synchronize consumers, it
' does not read a strategy from the seat's server config. It always builds a
' BasicMilerelResourceDiscoveryStrategy rooted at the configured AutoUpdater.StorageRootFolder and
' builds a snapshot descriptor from the seat's full relative URI. It then returns whatever
' ScanForAlwaysDeliveredResources reports.
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Common
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Security
Imports CALNENIX.Server.ResourceStorage
Imports CALNENIX.Server.ResourceStorage.AutoUpdaterMessages
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition

Namespace AutoUpdater
    Public Class ListAlwaysDeliveredResourcesRequestConsumer
        Implements ISynchronousMessageProcessor

#Region "Functions"
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync
            Dim ListAlwaysDeliveredResources As ListAlwaysDeliveredResourcesRequest
            Dim ListAlwaysDeliveredResourcesResponse As ListAlwaysDeliveredResourcesResponse
            Dim ResourceDiscoveryStrategy As IResourceDiscoveryStrategy
            Dim snapshotDescriptor As SnapshotDescriptor
            Dim FullRelativeUri As String

            ListAlwaysDeliveredResources = CType(message, ListAlwaysDeliveredResourcesRequest)
            ListAlwaysDeliveredResourcesResponse = New ListAlwaysDeliveredResourcesResponse

            Dim StorageRootFolder As String = GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("AutoUpdater.StorageRootFolder")
            ' A new strategy is created for each request, so nothing carries over between calls.
            ResourceDiscoveryStrategy = New FileSystemStorage.BasicMilerelResourceDiscoveryStrategy(StorageRootFolder)

            'GET THE BASIC SNAPSHOT DESCRIPTOR
            FullRelativeUri = InstallationDatabase.InstallationInfoHelper.GetFullRelativeUri(ListAlwaysDeliveredResources.SeatInformation)

            snapshotDescriptor = New SnapshotDescriptor(FullRelativeUri)
            ListAlwaysDeliveredResourcesResponse.AlwaysDeliveredResources = ResourceDiscoveryStrategy.ScanForAlwaysDeliveredResources(snapshotDescriptor)

            Return ListAlwaysDeliveredResourcesResponse

        End Function
#End Region

    End Class
End Namespace
