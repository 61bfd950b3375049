Namespace Messaging

  ''' <summary>
  ''' Defines the main interface for synchronous message processing.
  ''' </summary>
  Public Interface ISynchronousMessageProcessor

    ''' <summary>
    ''' Processes the synchronous.
    ''' </summary>
    ''' <param name="message">The message.</param>
    ''' <returns>The response message.</returns>
    Function ProcessSync(ByVal message As IMessage) As IMessage

  End Interface

End Namespace
