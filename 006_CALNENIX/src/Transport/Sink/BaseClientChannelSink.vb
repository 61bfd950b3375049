' A client-side remoting sink that passes each call on to the sink it wraps. Subclasses override
' only the steps they need. Requests, streams and properties go to the next sink, while
' asynchronous responses go back up through the sink stack. A synchronous call that fails with a
' socket error reaches the caller as a general exception with a user-facing message.
Imports System.Runtime.Remoting.Channels

Namespace Transport.Sink
''' <summary>
''' Provides base implementation of the client channel sink class.
''' </summary>
<Serializable()> _
Public Class BaseClientChannelSink
   Implements IClientChannelSink

   ''' <summary>
   ''' The next sink toward the transport. It is set once in the constructor, and every forwarding
   ''' member dereferences it.
   ''' </summary>
   Private _NextSink As IClientChannelSink

   Public Sub New(ByVal NextSink As IClientChannelSink)
      Me._NextSink = NextSink
   End Sub

   Public Overridable ReadOnly Property Properties() As System.Collections.IDictionary Implements IClientChannelSink.Properties

      Get
         Return _NextSink.Properties
      End Get

   End Property

   Public Overridable Sub AsyncProcessRequest(ByVal SinkStack As IClientChannelSinkStack, ByVal MSG As System.Runtime.Remoting.Messaging.IMessage, ByVal Headers As ITransportHeaders, ByVal Stream As System.IO.Stream) Implements IClientChannelSink.AsyncProcessRequest

      _NextSink.AsyncProcessRequest(SinkStack, MSG, Headers, Stream)

   End Sub

   Public Overridable Sub AsyncProcessResponse(ByVal SinkStack As IClientResponseChannelSinkStack, ByVal State As System.Object, ByVal Headers As ITransportHeaders, ByVal Stream As System.IO.Stream) Implements IClientChannelSink.AsyncProcessResponse

      ' Responses travel back toward the caller, so this hands the result to the stack instead of
      ' to the next sink.
      SinkStack.AsyncProcessResponse(Headers, Stream)

   End Sub

   Public Overridable Function GetRequestStream(ByVal MSG As System.Runtime.Remoting.Messaging.IMessage, ByVal Headers As ITransportHeaders) As System.IO.Stream Implements IClientChannelSink.GetRequestStream

      Return _NextSink.GetRequestStream(MSG, Headers)

   End Function

   Public Overridable ReadOnly Property NextChannelSink() As IClientChannelSink Implements IClientChannelSink.NextChannelSink

      Get
         Return _NextSink
      End Get

   End Property


   ''' <summary>
   ''' Only SocketException is wrapped here, with the original kept as the inner exception; any
   ''' other failure passes through unchanged. The ByRef response headers and stream are filled by
   ''' the next sink.
   ''' </summary>
   Public Overridable Sub ProcessMessage(ByVal MSG As System.Runtime.Remoting.Messaging.IMessage, ByVal RequestHeaders As ITransportHeaders, ByVal RequestStream As System.IO.Stream, ByRef ResponseHeaders As ITransportHeaders, ByRef ResponseStream As System.IO.Stream) Implements IClientChannelSink.ProcessMessage
      Try
         _NextSink.ProcessMessage(MSG, RequestHeaders, RequestStream, ResponseHeaders, ResponseStream)
      Catch ex As System.Net.Sockets.SocketException
         Throw New Exception("A network connectivity issue has been detected. Please retry your operation. If this problem continues then please contact your network administrator.", ex)
      End Try
   End Sub

End Class
End Namespace
