' Answers a poll for broadcast messages. The incoming message goes to
' BroadcastMessageQueue.GetMessage, which picks the queued messages newer than the caller's last
' seen ID and meant for that user, and the list is wrapped in a receive response.
Imports CALNENIX.Messaging, CALNENIX.Server.BusinessMessages.BroadcastingServices

Namespace BroadcastingServices

	'**********************************************************************
	''' -----------------------------------------------------------------------------
	''' Class	: BroadcastingServices.BroadcastMessageReceiveRequestConsumer
	''' 
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Returns the message from the server queue
	''' </summary>
	''' -----------------------------------------------------------------------------
	Public Class BroadcastMessageReceiveRequestConsumer
		Implements ISynchronousMessageProcessor

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Return the queued messages for the requester
		''' </summary>
		''' -----------------------------------------------------------------------------
		Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements ISynchronousMessageProcessor.ProcessSync

			Dim ToReturn As New BroadcastMessageReceiveResponse
			' The message must be a BroadcastMessageReceiveRequest; the registration in
			' BroadcastingServicesSetupStrategy routes only that type here, and a poll in
			' persistent mode may also start the periodic sync.
			ToReturn.Messages = BroadcastMessageQueue.GetMessage(message)

			Return ToReturn

		End Function
	End Class


End Namespace
