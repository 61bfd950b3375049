' Returns one resource, if present, for a synchronize request. ProcessSync derives the seat from
' the message and gets the seat's snapshot descriptor and discovery strategy from
' AutoUpdaterServices. It asks the strategy to scan for the requested descriptor and, when one is
' found, lets that descriptor serialize its resource into a byte chunk. A response is always
' returned; a missing resource shows up as Chunk and ResourceDescriptor left unset.
Imports System.IO
Imports CALNENIX.Common
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Security
Imports CALNENIX.Server.ResourceStorage
Imports CALNENIX.Server.ResourceStorage.AutoUpdaterMessages
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition

Namespace AutoUpdater
Public Class SynchronizeResourceRequestConsumer
    Implements ISynchronousMessageProcessor

#Region "Functions"
    Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync
        Dim synchronizeResourceRequest As SynchronizeResourceRequest
        Dim synchronizeResourceResponse As SynchronizeResourceResponse
        Dim ResourceToSynchronize As IResourceDescriptor
        Dim ResourceDiscoveryStrategy As IResourceDiscoveryStrategy
        Dim seatInformation As CALNENIX.Security.Network.SeatInformation
        Dim snapshotDescriptor As SnapshotDescriptor

        synchronizeResourceRequest = CType(message, SynchronizeResourceRequest)
        synchronizeResourceResponse = New SynchronizeResourceResponse

        snapshotDescriptor = Nothing
        ResourceDiscoveryStrategy = Nothing

        ' Seat information is pulled from the message by a utility function rather than read from
        ' a request property.
        seatInformation = ServerUtilityFunctions.FetchSeatInformationFromMessage(synchronizeResourceRequest)
        AutoUpdaterServices.GetResourceDiscoveryStrategy(seatInformation, snapshotDescriptor, ResourceDiscoveryStrategy)

        'SCAN FOR THE RESOURCE
        ResourceToSynchronize = ResourceDiscoveryStrategy.ScanResource(snapshotDescriptor, synchronizeResourceRequest.ResourceDescriptor)

        'IF THE RESOURCE EXISTS, DOWNLOAD IT
        If ResourceToSynchronize IsNot Nothing Then
            Dim MStream As MemoryStream
            Dim Writer As BinaryWriter

            MStream = New MemoryStream
            Writer = New BinaryWriter(MStream)

            'SERIALIZE THE DESCRIPTOR
            ResourceToSynchronize.SerializeAssociatedResource(Writer, snapshotDescriptor, ResourceDiscoveryStrategy)
            synchronizeResourceResponse.Chunk = MStream.ToArray
            ' The descriptor returned by the scan, not the one the client sent, goes back, so the
            ' client receives the server's view of the resource along with its bytes.
            synchronizeResourceResponse.ResourceDescriptor = ResourceToSynchronize
        End If

        Return synchronizeResourceResponse
    End Function
#End Region

End Class
End Namespace
