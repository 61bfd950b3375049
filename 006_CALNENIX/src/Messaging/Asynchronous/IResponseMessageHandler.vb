Namespace Messaging.Asynchronous

  ''' <summary>
  ''' Defines the interface for message handling which is hosted on CALNENIX Server.
  ''' </summary>
  Public Interface IResponseMessageHandler

    ''' <summary>
    ''' Processes incoming request message and provides respose message in responseProvider instance.
    ''' </summary>
    ''' <param name="message">The request message.</param>
    ''' <param name="responseProvider">Instance of response message provider to store response, associated with incoming request message.</param>
    Sub Process(ByVal message As IMessage, ByVal responseProvider As IMessageProvider)

  End Interface
End Namespace
