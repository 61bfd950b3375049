Namespace Messaging

  ''' <summary>
  ''' Sets up the contract for a method that handles Response request event.
  ''' </summary>
  ''' <param name="message">The response message.</param>
  Public Delegate Function ProcessResponseEventHandler(ByVal message As IMessage) As IMessage

End Namespace
