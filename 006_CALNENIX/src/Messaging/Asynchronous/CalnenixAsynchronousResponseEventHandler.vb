Namespace Messaging.Asynchronous

  ''' <summary>
  ''' Provides notification about response availability.
  ''' </summary>
  ''' <param name="message">The message.</param>
  ''' <param name="responseProvider">Instance of <see cref="IMessageProvider" /> to access response and its exceptions.</param>
  Public Delegate Sub CalnenixAsynchronousResponseEventHandler(ByVal message As IMessage, ByVal responseProvider As IMessageProvider)

End Namespace
