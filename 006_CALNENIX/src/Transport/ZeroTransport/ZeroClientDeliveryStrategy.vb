Imports CALNENIX.Messaging.Asynchronous
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching

Namespace Transport.ZeroTransport


Public Class ZeroClientDeliveryStrategy : Implements IMessageProcessor


   Public Sub ProcessAsync(ByVal message As IMessage, ByVal responseMessageHandler As IResponseMessageHandler) Implements IMessageProcessor.ProcessAsync

      responseMessageHandler.Process(message, GlobalMessageDispatchingStrategyContainer.MessageProcessor.ProcessSync(message))

   End Sub

   Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements IMessageProcessor.ProcessSync

      Return GlobalMessageDispatchingStrategyContainer.MessageProcessor.ProcessSync(message)

   End Function

End Class

End Namespace
