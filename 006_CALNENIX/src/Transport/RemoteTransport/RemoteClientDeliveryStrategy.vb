' Sends client messages to a remote MessageReceivingService and returns its answer, either
' directly or on a thread-pool thread.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Asynchronous
Imports CALNENIX.Messaging.ServerSideImplementation

Namespace Transport.RemoteTransport

  ''' <summary>
  ''' Delivers client messages to the application server's messaging service over .NET Remoting.
  ''' </summary>
  Public Class RemoteClientDeliveryStrategy
    Implements IMessageProcessor

    Private ReadOnly _serverUri As String

    ''' <param name="serverUri">The messaging service address, e.g. tcp://host:port/MessagingService.rem.</param>
    Public Sub New(ByVal serverUri As String)
      _serverUri = serverUri
    End Sub

    Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements IMessageProcessor.ProcessSync
      ' Activator.GetObject makes a new proxy for the URI on each call; the remote call happens
      ' when ProcessSync is invoked on that proxy.
      Dim service = CType(Activator.GetObject(GetType(MessageReceivingService), _serverUri), ISynchronousMessageProcessor)
      Return service.ProcessSync(message)
    End Function

    Public Sub ProcessAsync(ByVal message As IMessage, ByVal responseMessageHandler As IResponseMessageHandler) Implements IMessageProcessor.ProcessAsync
      System.Threading.ThreadPool.QueueUserWorkItem(
        Sub()
          Dim provider As IMessageProvider
          ' Any failure is stored in the provider instead of being thrown on the pool thread, so
          ' the handler gets it back from GetResponseOrRaiseException.
          Try
            provider = New MessageProvider(ProcessSync(message))
          Catch ex As Exception
            provider = New MessageProvider(ex)
          End Try
          ' The handler runs on the pool thread, not on the caller's thread.
          responseMessageHandler.Process(message, provider)
        End Sub)
    End Sub

  End Class

End Namespace
