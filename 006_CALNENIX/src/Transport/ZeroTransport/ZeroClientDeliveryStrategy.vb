' Delivers messages in-process by passing them to the globally configured message processor. The
' asynchronous entry point runs synchronously and calls the handler on the same thread.
Imports CALNENIX.Messaging.Asynchronous
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching

Namespace Transport.ZeroTransport


Public Class ZeroClientDeliveryStrategy : Implements IMessageProcessor


   Public Sub ProcessAsync(ByVal message As IMessage, ByVal responseMessageHandler As IResponseMessageHandler) Implements IMessageProcessor.ProcessAsync

      Dim provider As IMessageProvider
      Try
         ' A failure is wrapped in a provider instead of thrown, so the handler is called exactly
         ' once, with either the reply or the exception.
         provider = New MessageProvider(GlobalMessageDispatchingStrategyContainer.MessageProcessor.ProcessSync(message))
      Catch ex As Exception
         provider = New MessageProvider(ex)
      End Try
      responseMessageHandler.Process(message, provider)

   End Sub

   Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements IMessageProcessor.ProcessSync

      Return GlobalMessageDispatchingStrategyContainer.MessageProcessor.ProcessSync(message)

   End Function

End Class

End Namespace
