Namespace Messaging

  ''' <summary>
  ''' Defines the processor that handles messages both synchronously and asynchronously.
  ''' </summary>
  Public Interface IMessageProcessor
    Inherits ISynchronousMessageProcessor, Asynchronous.IAsynchronousMessageProcessor
  End Interface

End Namespace
