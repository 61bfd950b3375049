' Handles a send request: it casts the message to BroadcastMessageSendRequest, passes the carried
' message and the sender's network token to BroadcastMessageQueue.AddMessage, and returns the
' outcome in a send response.
Imports CALNENIX.Messaging, CALNENIX.Messaging.Authentication, CALNENIX.Server.BusinessMessages.BroadcastingServices

Namespace BroadcastingServices
	''' -----------------------------------------------------------------------------
	''' Class	: BroadcastingServices.BroadcastMessageSendRequestConsumer
	''' 
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Consumer for the send message
	''' </summary>
	''' -----------------------------------------------------------------------------
	Public Class BroadcastMessageSendRequestConsumer
		Implements ISynchronousMessageProcessor

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Process the message
		''' </summary>
		''' -----------------------------------------------------------------------------
		Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync

			' CType throws for any other message type; the dispatcher registration keys this
			' consumer to the send request type only.
			Dim SendMessageRequest As BroadcastMessageSendRequest = CType(message, BroadcastMessageSendRequest)
			Dim ToReturn As New BroadcastMessageSendResponse
			' The token matters in persistent mode, where it builds the database context and
			' supplies the login stored as ADDOPER.
			ToReturn.Result = BroadcastMessageQueue.AddMessage(SendMessageRequest.Message, SendMessageRequest.NetworkAccessToken)

			Return ToReturn

		End Function

	End Class

End Namespace
