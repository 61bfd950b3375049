Namespace Messaging

  ''' <summary>
  ''' Marks every object that travels between the client and the application server.
  ''' </summary>
  Public Interface IMessage
  End Interface

End Namespace
