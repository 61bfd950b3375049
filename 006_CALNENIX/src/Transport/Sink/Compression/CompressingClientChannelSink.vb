Imports System.IO
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Messaging
Imports CALNENIX.Transport.Sink

Namespace Transport.Sink.Compression
''' <summary>
''' Compresses the stream to be transmitted and decompresses the stream which is received from the remoting server.
''' </summary>
''' <remarks>
''' This class decompresses the returned response stream after processing message.
''' </remarks>
Public Class CompressingClientChannelSink : Inherits BaseClientChannelSink

   Public Sub New(ByVal NextSink As IClientChannelSink)
      MyBase.New(NextSink)
   End Sub


   ''' <summary>
   ''' Asynchronously processes the given request.
   ''' </summary>
   ''' <param name="SinkStack">The sink stack to be used for asynchronous processing.</param>
   ''' <param name="MSG">The message to process.</param>
   ''' <param name="Headers">The headers to add.</param>
   ''' <param name="Stream">The stream headed to the transport sink.</param>
   ''' <remarks>
   ''' The method compresses the request stream and calls the NextSink's asyncprocess.
   ''' </remarks>
   Public Overrides Sub AsyncProcessRequest(ByVal SinkStack As System.Runtime.Remoting.Channels.IClientChannelSinkStack, ByVal MSG As System.Runtime.Remoting.Messaging.IMessage, ByVal Headers As System.Runtime.Remoting.Channels.ITransportHeaders, ByVal Stream As System.IO.Stream)

      Stream = CompressionHelper.Compress(Stream)

      SinkStack.Push(Me, Nothing)
      MyBase.AsyncProcessRequest(SinkStack, MSG, Headers, Stream)

   End Sub

   ''' <summary>
   ''' Asynchronously processes the response to a message.
   ''' </summary>
   ''' <param name="SinkStack">The sink stack containing a reference to this sink and any additional sinks involved with asynchronous processing.</param>
   ''' <param name="State">The state information pushed onto the stack by this sink during ProcessMessage or AsyncProcessRequest.</param>
   ''' <param name="Headers">The headers to add.</param>
   ''' <param name="Stream">The stream headed to the transport sink.</param>
   ''' <remarks>The method decompresses the response stream before passing it up the sinkStack.</remarks>
   Public Overrides Sub AsyncProcessResponse(ByVal SinkStack As System.Runtime.Remoting.Channels.IClientResponseChannelSinkStack, ByVal State As System.Object, ByVal Headers As System.Runtime.Remoting.Channels.ITransportHeaders, ByVal Stream As System.IO.Stream)

      Stream = CompressionHelper.Decompress(Stream)
      MyBase.AsyncProcessResponse(SinkStack, State, Headers, Stream)

   End Sub

   ''' <summary>
   ''' Processes the passed in message and returns a stream over the response.
   ''' </summary>
   ''' <param name="MSG">The message to process.</param>
   ''' <param name="RequestHeaders">The headers to add.</param>
   ''' <param name="RequestStream">The stream headed to the transport sink.</param>
   ''' <param name="ResponseHeaders">Headers retrieved from the transport sink.</param>
   ''' <param name="ResponseStream">Stream retrieved from the transport sink.</param>
   ''' <remarks>The method compresses the request stream, calls NextSink's ProcessMessage, and finally decompresses the response stream.</remarks>
   Public Overrides Sub ProcessMessage(ByVal MSG As System.Runtime.Remoting.Messaging.IMessage, ByVal RequestHeaders As System.Runtime.Remoting.Channels.ITransportHeaders, ByVal RequestStream As System.IO.Stream, ByRef ResponseHeaders As System.Runtime.Remoting.Channels.ITransportHeaders, ByRef ResponseStream As System.IO.Stream)

      RequestStream = CompressionHelper.Compress(RequestStream)
      MyBase.ProcessMessage(MSG, RequestHeaders, RequestStream, ResponseHeaders, ResponseStream)
      ResponseStream = CompressionHelper.Decompress(ResponseStream)

   End Sub

End Class

''' <summary>
''' Creates the CompressingClientChannelSink used for compression on the client.
''' </summary>
<Serializable()> _
Public Class CompressingClientChannelSinkProvider
   Implements IClientChannelSinkProvider

   Private _Next As IClientChannelSinkProvider

   Public Function CreateSink(ByVal Channel As System.Runtime.Remoting.Channels.IChannelSender, ByVal URL As String, ByVal RemoteChannelData As Object) As System.Runtime.Remoting.Channels.IClientChannelSink Implements System.Runtime.Remoting.Channels.IClientChannelSinkProvider.CreateSink

      Dim NextSink As System.Runtime.Remoting.Channels.IClientChannelSink = Me.Next.CreateSink(Channel, URL, RemoteChannelData)

      Return New CompressingClientChannelSink(NextSink)

   End Function

   Public Property [Next]() As System.Runtime.Remoting.Channels.IClientChannelSinkProvider Implements System.Runtime.Remoting.Channels.IClientChannelSinkProvider.Next

      Get
         Return _Next
      End Get

      Set(ByVal Value As System.Runtime.Remoting.Channels.IClientChannelSinkProvider)
         _Next = Value
      End Set

   End Property

End Class
End Namespace
