Namespace Messaging.Asynchronous

  ''' <summary>
  ''' Defines the main interface for asynchnronous message processing.
  ''' </summary>
  Public Interface IAsynchronousMessageProcessor

    ''' <summary>
    ''' Processes the asynchronous.
    ''' </summary>
    ''' <param name="message">The message.</param>
    ''' <param name="responseMessageHandler">The response message handler.</param>
    Sub ProcessAsync(ByVal message As IMessage, ByVal responseMessageHandler As IResponseMessageHandler)

  End Interface

End Namespace
