' A server-side remoting sink that forwards every call, including property lookups, response
' streams and asynchronous responses, to the sink passed to its constructor. Subclasses override
' the members where they need to inspect or change traffic. Unlike the client base, it does not
' translate exceptions, so failures from later sinks reach the caller as they are.
Imports System.Runtime.Remoting.Channels

Namespace Transport.Sink
''' <summary>
''' Provides base implementation of the server channel sink class.
''' </summary>
<Serializable()> _
Public Class BaseServerChannelSink
   Implements IServerChannelSink

   ''' <summary>
   ''' Set once in the constructor and used by every member, so constructing this with Nothing leads
   ''' to a null reference on first use.
   ''' </summary>
   Private _NextSink As IServerChannelSink

   Public Sub New(ByVal NextSink As IServerChannelSink)
      Me._NextSink = NextSink
   End Sub

   Public Overridable ReadOnly Property Properties() As System.Collections.IDictionary Implements IServerChannelSink.Properties

      Get
         Return _NextSink.Properties
      End Get

   End Property

   Public Overridable Sub AsyncProcessResponse(ByVal SinkStack As IServerResponseChannelSinkStack, ByVal State As System.Object, ByVal MSG As System.Runtime.Remoting.Messaging.IMessage, ByVal Headers As ITransportHeaders, ByVal Stream As System.IO.Stream) Implements IServerChannelSink.AsyncProcessResponse

      _NextSink.AsyncProcessResponse(SinkStack, State, MSG, Headers, Stream)

   End Sub

   Public Overridable Function GetResponseStream(ByVal SinkStack As IServerResponseChannelSinkStack, ByVal State As System.Object, ByVal MSG As System.Runtime.Remoting.Messaging.IMessage, ByVal Headers As ITransportHeaders) As System.IO.Stream Implements IServerChannelSink.GetResponseStream

      Return _NextSink.GetResponseStream(SinkStack, State, MSG, Headers)

   End Function

   Public Overridable ReadOnly Property NextChannelSink() As IServerChannelSink Implements IServerChannelSink.NextChannelSink

      Get
         Return _NextSink
      End Get

   End Property

   Public Overridable Function ProcessMessage(ByVal SinkStack As IServerChannelSinkStack, ByVal RequestMsg As System.Runtime.Remoting.Messaging.IMessage, ByVal RequestHeaders As ITransportHeaders, ByVal RequestStream As System.IO.Stream, ByRef ResponseMsg As System.Runtime.Remoting.Messaging.IMessage, ByRef responseHeaders As ITransportHeaders, ByRef ResponseStream As System.IO.Stream) As ServerProcessing Implements IServerChannelSink.ProcessMessage

      ' The next sink's ServerProcessing value is returned as is, and the ByRef response message,
      ' headers and stream are filled by that sink.
      Return _NextSink.ProcessMessage(SinkStack, RequestMsg, RequestHeaders, RequestStream, ResponseMsg, responseHeaders, ResponseStream)

   End Function

End Class
End Namespace
