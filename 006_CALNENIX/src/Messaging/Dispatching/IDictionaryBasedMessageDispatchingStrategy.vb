Namespace Messaging.Dispatching

  ''' <summary>
  ''' Defines the interface for a dictionary based dispatching strategy.
  ''' </summary>
  Public Interface IDictionaryBasedMessageDispatchingStrategy

    ''' <summary>
    ''' Associates the specified qualified name with message processor.
    ''' </summary>
    ''' <param name="messageProcessor">The message processor.</param>
    ''' <param name="qualifiedName">Name of the qualified.</param>
    Sub Associate(ByVal messageProcessor As ISynchronousMessageProcessor, ByVal qualifiedName As String)

  End Interface

End Namespace
