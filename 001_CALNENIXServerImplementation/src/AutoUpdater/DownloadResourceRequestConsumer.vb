' Serves a download request by packing the requested resources into one byte chunk. ProcessSync
' asks AutoUpdaterServices for the seat's snapshot descriptor and discovery strategy. The global
' resource packing strategy then writes the requested descriptors through a BinaryWriter into a
' memory stream, and the stream's bytes become the response chunk.
Imports System.IO
Imports CALNENIX.Common
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Security
Imports CALNENIX.Server.ResourceStorage.AutoUpdaterMessages
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition

Namespace AutoUpdater
    Public Class DownloadResourceRequestConsumer
        Implements ISynchronousMessageProcessor

#Region "Functions"
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync
            Dim DownloadResourceRequest As DownloadResourceRequest
            Dim DownloadResourceResponse As DownloadResourceResponse
            Dim MStream As MemoryStream
            Dim Writer As BinaryWriter
            Dim ResourceDiscoveryStrategy As IResourceDiscoveryStrategy
            Dim snapshotDescriptor As SnapshotDescriptor

            ' Both values start as Nothing and are filled ByRef by GetResourceDiscoveryStrategy
            ' below.
            snapshotDescriptor = Nothing

            ResourceDiscoveryStrategy = Nothing

            DownloadResourceRequest = CType(message, DownloadResourceRequest)

            AutoUpdaterServices.GetResourceDiscoveryStrategy(DownloadResourceRequest.SeatInformation,
                                                            snapshotDescriptor,
                                                            ResourceDiscoveryStrategy)

            MStream = New MemoryStream
            Writer = New BinaryWriter(MStream)
            GlobalResourcePackingStrategyContainer.ResourcePackingStrategy.PackResources(Writer, DownloadResourceRequest.ResourceDescriptors, snapshotDescriptor, ResourceDiscoveryStrategy)
            DownloadResourceResponse = New DownloadResourceResponse
            ' The whole packed payload is held in memory and copied once by ToArray, so the
            ' response size grows with the number and size of the requested resources.
            DownloadResourceResponse.Chunk = MStream.ToArray
            Return DownloadResourceResponse

        End Function

#End Region

    End Class

End Namespace
