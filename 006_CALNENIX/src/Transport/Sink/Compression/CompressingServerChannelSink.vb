Imports System.IO
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Messaging
Imports CALNENIX.Transport.Sink

Namespace Transport.Sink.Compression
''' <summary>
''' Decompressing the request stream from client and compressing the response stream to be send to client.
''' </summary>
''' <remarks>This is a server side channel sink.</remarks>
Public Class CompressingServerChannelSink : Inherits BaseServerChannelSink

   Public Sub New(ByVal NextSink As IServerChannelSink)
      MyBase.New(NextSink)
   End Sub


   ''' <summary>
   ''' Processes the incoming request and returns a response stream.
   ''' </summary>
   ''' <param name="SinkStack">The server sink stack</param>
   ''' <param name="RequestMsg">The incoming message.</param>
   ''' <param name="RequestHeaders">Headers retrieved from the incoming message.</param>
   ''' <param name="RequestStream">The stream headed to the transport sink.</param>
   ''' <param name="ResponseMsg">The outgoing message.</param>
   ''' <param name="responseHeaders">The stream-headers to add.</param>
   ''' <param name="responseStream">The outgoing stream.</param>
   ''' <remarks>
   ''' The method decompress the request stream, calls the next sink's ProcessMessage, and compresses the response stream.
   ''' </remarks>
   Public Overrides Function ProcessMessage(ByVal SinkStack As System.Runtime.Remoting.Channels.IServerChannelSinkStack, _
                                            ByVal RequestMsg As System.Runtime.Remoting.Messaging.IMessage, _
                                            ByVal RequestHeaders As System.Runtime.Remoting.Channels.ITransportHeaders, _
                                            ByVal RequestStream As System.IO.Stream, _
                                            ByRef responseMsg As System.Runtime.Remoting.Messaging.IMessage, _
                                            ByRef responseHeaders As System.Runtime.Remoting.Channels.ITransportHeaders, _
                                            ByRef responseStream As System.IO.Stream) As System.Runtime.Remoting.Channels.ServerProcessing

      RequestStream = CompressionHelper.Decompress(RequestStream)
      Dim processresult As System.Runtime.Remoting.Channels.ServerProcessing = MyBase.ProcessMessage(SinkStack, RequestMsg, RequestHeaders, RequestStream, responseMsg, responseHeaders, responseStream)

      'Handling oneway message.
      If responseStream Is Nothing Then
         Return processresult
      End If

      responseStream = CompressionHelper.Compress(responseStream)

      Return processresult

   End Function

End Class

''' <summary>
''' Creates the CompressingServerChannelSink used for compression on the server.
''' </summary>
<Serializable()> _
Public Class CompressingServerChannelSinkProvider : Implements IServerChannelSinkProvider

   Private _Next As IServerChannelSinkProvider

   Public Function CreateSink(ByVal Channel As System.Runtime.Remoting.Channels.IChannelReceiver) As System.Runtime.Remoting.Channels.IServerChannelSink Implements System.Runtime.Remoting.Channels.IServerChannelSinkProvider.CreateSink

      Dim NextSink As System.Runtime.Remoting.Channels.IServerChannelSink = Me.Next.CreateSink(Channel)

      Return New CompressingServerChannelSink(NextSink)

   End Function

   Public Sub GetChannelData(ByVal ChannelData As System.Runtime.Remoting.Channels.IChannelDataStore) Implements System.Runtime.Remoting.Channels.IServerChannelSinkProvider.GetChannelData
      'Operation not needed.
   End Sub

   Public Property [Next]() As System.Runtime.Remoting.Channels.IServerChannelSinkProvider Implements System.Runtime.Remoting.Channels.IServerChannelSinkProvider.Next

      Get
         Return _Next
      End Get

      Set(ByVal Value As System.Runtime.Remoting.Channels.IServerChannelSinkProvider)
         _Next = Value
      End Set

   End Property

End Class
End Namespace
