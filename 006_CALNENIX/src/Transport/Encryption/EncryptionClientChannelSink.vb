' Client-side remoting sink that compresses and then encrypts each serialized request, adds
' headers describing what was applied, passes it down the chain, and undoes both steps on the
' response in reverse order. The symmetric key and IV are sent along encrypted with the server's
' public key, which is fetched through the next sink when none is cached yet and then kept in
' Globals. The provider places this sink ahead of the sink its successor provider creates.
Imports System.IO
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Messaging
Imports CALNENIX.Remoting

Namespace Transport.Encryption
    <System.Serializable()> _
    Public Class EncryptionClientChannelSink
        Inherits CALNENIX.Transport.Sink.BaseClientChannelSink
        Private _IsClient As Boolean
        ''' <summary>
        ''' Supplies the key, the IV and the symmetric transforms for both directions of every call
        ''' on this sink.
        ''' </summary>
        Private _SymmetricEncryption As MilerelSymmetricEncryption

        Public Sub New(ByVal NextSink As IClientChannelSink, ByVal IsClient As Boolean)
            MyBase.New(NextSink)
            _IsClient = IsClient
            _SymmetricEncryption = New MilerelSymmetricEncryption(True)
        End Sub

        Public Overrides Sub ProcessMessage(ByVal MSG As System.Runtime.Remoting.Messaging.IMessage, ByVal RequestHeaders As System.Runtime.Remoting.Channels.ITransportHeaders, ByVal RequestStream As System.IO.Stream, ByRef ResponseHeaders As System.Runtime.Remoting.Channels.ITransportHeaders, ByRef ResponseStream As System.IO.Stream)
            Dim EncryptionKey() As Byte
            Dim EncryptionIV() As Byte
            ' Key and IV are read once, so the response is decrypted with exactly the pair sent
            ' with this request.
            EncryptionKey = _SymmetricEncryption.Key
            EncryptionIV = _SymmetricEncryption.IV

            If Globals.Compress Then
                RequestStream = CompressStream(RequestStream)
            End If

            'We need to encrypt this stream AFTER it has been serialized and also AFTER it has been compressed.
            If Globals.Encrypt Then
                ' EncryptStream runs before SetRequestHeaders because it fetches the server public
                ' key when none is cached yet, and the headers need that key.
                RequestStream = EncryptStream(MSG, RequestStream, EncryptionKey, EncryptionIV)
            End If

            RequestHeaders = SetRequestHeaders(RequestHeaders, EncryptionKey, EncryptionIV)
            MyBase.ProcessMessage(MSG, RequestHeaders, RequestStream, ResponseHeaders, ResponseStream)

            ' The response is decrypted first and decompressed second, mirroring the request
            ' order; any failure here is wrapped so callers see one exception type.
            Try
                If Globals.Encrypt Then
                    ResponseStream = DecryptStream(ResponseStream, EncryptionKey, EncryptionIV)
                End If
                If Globals.Compress Then
                    ResponseStream = DecompressStream(ResponseStream)
                End If
            Catch ex As Exception
                Throw New EncryptionContextLostException(ex)
            End Try

        End Sub

        Private Function SetRequestHeaders(ByVal RequestHeaders As System.Runtime.Remoting.Channels.ITransportHeaders, ByVal Key() As Byte, ByVal IV() As Byte) As System.Runtime.Remoting.Channels.ITransportHeaders
            ' Both flags are always written as "true" or "false", telling the receiver which
            ' transforms to undo.
            If Globals.Compress Then
                RequestHeaders("x-compress") = "true"
            Else
                RequestHeaders("x-compress") = "false"
            End If

            If Globals.Encrypt Then
                ' Key and IV travel in these headers, each encrypted with the server public key
                ' and Base64-encoded to fit a text header.
                RequestHeaders("x-id") = Convert.ToBase64String(Globals.ServerPublicKey.Encrypt(Key, False))
                RequestHeaders("x-request-id") = Convert.ToBase64String(Globals.ServerPublicKey.Encrypt(IV, False))
                RequestHeaders("x-encrypt") = "true"
            Else
                RequestHeaders("x-encrypt") = "false"
            End If

            Return RequestHeaders
        End Function

        Private Function CompressStream(ByVal RequestStream As System.IO.Stream) As System.IO.Stream
            Dim Compressor As New Compression.CompressionHelper()
            Return Compressor.Compress(RequestStream)
        End Function

        Private Function DecompressStream(ByVal ResponseStream As System.IO.Stream) As System.IO.Stream
            Dim Compressor As New Compression.CompressionHelper()
            Return Compressor.Decompress(ResponseStream)
        End Function

        Private Function EncryptStream(ByVal MSG As System.Runtime.Remoting.Messaging.IMessage, ByVal RequestStream As System.IO.Stream, ByVal Key() As Byte, ByVal IV() As Byte) As System.IO.Stream
            Return NegotiateEncryption(MSG, RequestStream, Key, IV)
        End Function

        Private Function DecryptStream(ByVal ResponseStream As System.IO.Stream, ByVal Key() As Byte, ByVal IV() As Byte) As System.IO.Stream
            ' Uses the same symmetric engine instance that encrypted the request.
            Return _SymmetricEncryption.Decrypt(ResponseStream, Key, IV)
        End Function

        Private Function NegotiateEncryption(ByVal msg As IMessage, ByVal RequestStream As Stream, ByVal Key() As Byte, ByVal IV() As Byte) As Stream
            ' The first encrypted request in the process asks for the public key through the next
            ' sink; later calls reuse the cached Globals value.
            If Globals.ServerPublicKey Is Nothing Then
                Dim AsymmetricEncrypter As New MilerelAsymmetricEncryption

                Globals.ServerPublicKey = AsymmetricEncrypter.RequestPublicKey(msg, Me.NextChannelSink)
            End If
            Dim NegotiatedStream As MemoryStream = _SymmetricEncryption.Encrypt(True, RequestStream, Key, IV)
            ' Rewound so the next sink reads the encrypted payload from the start.
            NegotiatedStream.Position = 0
            Return NegotiatedStream
        End Function

    End Class

    <System.Serializable()> _
    Public Class EncryptionClientChannelSinkProvider
        Implements IClientChannelSinkProvider
        Private _IsClient As Boolean
        Private _Next As IClientChannelSinkProvider

        ''' <summary>
        ''' IsClient is passed through to every sink this provider creates.
        ''' </summary>
        Public Sub New(ByVal IsClient As Boolean)
            _IsClient = IsClient
        End Sub

        Public Function CreateSink(ByVal Channel As System.Runtime.Remoting.Channels.IChannelSender, ByVal URL As String, ByVal RemoteChannelData As Object) As System.Runtime.Remoting.Channels.IClientChannelSink Implements System.Runtime.Remoting.Channels.IClientChannelSinkProvider.CreateSink
            ' Next must be set before this call; the sink it creates is wrapped, so this sink runs
            ' first.
            Return New EncryptionClientChannelSink(Me.Next.CreateSink(Channel, URL, RemoteChannelData), _IsClient)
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
