' Registers the two broadcasting consumers with the shared dictionary-based dispatcher, keyed by
' the full type name of the request each one handles. Send requests then reach the add path of
' BroadcastMessageQueue, and receive requests reach its read path.
Imports CALNENIX.Server.BusinessMessages.BroadcastingServices


Namespace BroadcastingServices

	'**********************************************************************
	''' -----------------------------------------------------------------------------
	''' Class	: BroadcastingServices.BroadcastingServicesSetupStrategy
	''' 
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' The Broadcasting Services setup
	''' </summary>
	''' -----------------------------------------------------------------------------
	Public Class BroadcastingServicesSetupStrategy
		Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Starts the setup procedure and registers all the services consumers
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub SetUp() Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
			'Register Broadcasting Services Consumers
			Dim SendConsumer As New BroadcastMessageSendRequestConsumer
			' The key is the request type's full name, so only messages of exactly that type reach
			' this consumer and its cast succeeds.
			CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate(SendConsumer, GetType(BroadcastMessageSendRequest).FullName)
			Dim ReceiveConsumer As New BroadcastMessageReceiveRequestConsumer
			' Receive requests get their own consumer instance under their own key, so polls and
			' sends are routed independently.
			CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate(ReceiveConsumer, GetType(BroadcastMessageReceiveRequest).FullName)

		End Sub

	End Class


End Namespace
