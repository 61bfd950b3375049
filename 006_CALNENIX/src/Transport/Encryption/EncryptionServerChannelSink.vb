' Server-side remoting channel sink that undoes the client's transport wrapping on each request
' and applies it again to the reply. When the x-encrypt header is "true", it reads a leading
' request-type byte. A key request is answered at once with the RSA public blob. A data request
' gets its symmetric key and IV by RSA-decrypting two headers, and its body is then decrypted.
' Next, an x-compress header of "true" decompresses the body and the next sink runs; a non-null
' reply is compressed and then encrypted with the same key and IV. Early answers and failures go
' back as a marker byte followed by a BinaryFormatter payload.
Imports System.IO
Imports System.Threading
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Remoting.Messaging

Imports CALNENIX.Transport.Sink
Imports CALNENIX.Transport.Compression

Imports CALNENIX.Transport.Encryption

Namespace Transport.Encryption
<Serializable()> Public Class EncryptionServerChannelSink
    Inherits BaseServerChannelSink

#Region "Declarations"
    ''' <summary>
    ''' Set once in the constructor; when True, none of the performance counters are touched by this
    ''' instance.
    ''' </summary>
    Private _IsClient As Boolean

    ''' <summary>
    ''' Shared by every instance of the sink and created on first use through PerfMonitors.
    ''' </summary>
    Private Shared _PerfMonitors As RemotingPerformanceCounters

    Private _AsymmetricEncryptor As MilerelAsymmetricEncryption
    ''' <summary>
    ''' Built once per sink instance by ServerPublicKey and reused for every key request and every
    ''' key or IV decryption.
    ''' </summary>
    Private _RSAProvider As System.Security.Cryptography.RSACryptoServiceProvider
#End Region

#Region "Constructors"
    Public Sub New(NextSink As IServerChannelSink, IsClient As Boolean)
        MyBase.New(NextSink)

        _IsClient = IsClient
    End Sub
#End Region

#Region "Properties"
    Protected Shared ReadOnly Property PerfMonitors As RemotingPerformanceCounters
        Get
            If (_PerfMonitors Is Nothing) Then _PerfMonitors = New RemotingPerformanceCounters()
            Return _PerfMonitors
        End Get
    End Property

    Protected ReadOnly Property AsymmetricEncryptor As MilerelAsymmetricEncryption
        Get
            If (_AsymmetricEncryptor Is Nothing) Then _AsymmetricEncryptor = New MilerelAsymmetricEncryption()
            Return _AsymmetricEncryptor
        End Get
    End Property

    ''' <summary>
    ''' The provider holds whatever blob ReadServerKeys returns, and GeneratePublicKey writes that
    ''' blob with private parameters, which GetKey and GetIV need in order to decrypt.
    ''' CreateRSAEncryptor(False) has already imported the same blob, so the import here repeats it
    ''' on the cached provider.
    ''' </summary>
    Protected ReadOnly Property ServerPublicKey As System.Security.Cryptography.RSACryptoServiceProvider
        Get
            If (_RSAProvider Is Nothing) Then
                _RSAProvider = AsymmetricEncryptor.CreateRSAEncryptor(False)
                _RSAProvider.ImportCspBlob(AsymmetricEncryptor.ReadServerKeys)
            End If

            Return _RSAProvider
        End Get
    End Property
#End Region

#Region "IServerChannelSink"
    ''' <summary>
    ''' Returns Complete directly for key requests, unknown request types and
    ''' EncryptionSinkException failures, so later stages never see those. Otherwise the result is
    ''' whatever the next sink returns.
    ''' </summary>
    Public Overrides Function ProcessMessage(SinkStack As IServerChannelSinkStack, RequestMsg As IMessage, RequestHeaders As ITransportHeaders, _
                                             RequestStream As Stream, ByRef ResponseMsg As IMessage, ByRef ResponseHeaders As ITransportHeaders, _
                                             ByRef ResponseStream As Stream) As ServerProcessing
        Dim Encrypt, Compress As Boolean
        Dim Key, IV As Byte()
        Dim MilerelContextSLot As LocalDataStoreSlot = Nothing

        ' Key and IV stay Nothing for unencrypted requests; ProcessDataResponse reads them only
        ' when Encrypt is True.
        Key = Nothing
        IV = Nothing

        If (_IsClient = False) Then
            PerfMonitors.TotalRequests.Increment()
            PerfMonitors.TotalRequestsPerSecond.Increment()
        End If

        Encrypt = ReadEncryptHeader(RequestHeaders)
        Compress = ReadCompressHeader(RequestHeaders)

        If (Encrypt) Then
            If (_IsClient = False) Then
                PerfMonitors.EncryptedRequests.Increment()
                PerfMonitors.EncryptedRequestsPerSecond.Increment()
            End If

            ' The type byte is read only for encrypted requests, so the stream handed on starts
            ' just after it; unencrypted requests carry no such byte.
            Select Case ReadRequestHeader(RequestStream)
                Case TypeOfRequest.RequestRSAPublicKey
                    ResponseHeaders = New TransportHeaders
                    ResponseStream = ProcessPublicKeyRequest()
                    Return ServerProcessing.Complete

                Case TypeOfRequest.Data
                    Try
                        Key = GetKey(RequestHeaders)
                        IV = GetIV(RequestHeaders)
                        ' Decryption comes before the decompression below, mirroring the response
                        ' side, which compresses before it encrypts.
                        RequestStream = ProcessDataRequest(RequestHeaders, RequestStream, Key, IV)
                    Catch ex As EncryptionSinkException
                        ResponseHeaders = New TransportHeaders
                        ResponseStream = SerializeException(ex)
                        Return ServerProcessing.Complete
                    End Try

                Case Else
                    ' Unexpected/Unknown request type
                    ResponseHeaders = New TransportHeaders
                    ResponseStream = SerializeException(New UnknownRequestTypeException)
                    Return ServerProcessing.Complete
            End Select
        End If

        If (Compress) Then
            If (_IsClient = False) Then
                PerfMonitors.CompressedRequests.Increment()
                PerfMonitors.CompressedRequestsPerSecond.Increment()
            End If

            RequestStream = DeCompressStream(RequestStream)
        End If

        Try
          ' The named slot is per thread. It is filled for the length of the downstream call and
          ' cleared in Finally, even when that call throws, so a pooled thread does not carry the
          ' value into its next request.
          MilerelContextSLot = Thread.GetNamedDataSlot("MILEREL_CurrentClientAppDomainId")
          Thread.SetData(MilerelContextSLot, "Unique Client Thread ID")
          ' Invoke the rest of the channel using the decrypted data
          ProcessMessage = MyBase.ProcessMessage(SinkStack, RequestMsg, RequestHeaders, RequestStream, ResponseMsg, ResponseHeaders, ResponseStream)
        Finally
          If (MilerelContextSLot IsNot Nothing) Then Thread.SetData(MilerelContextSLot, Nothing)
        End Try

        ' Now we are out of the invocation !!!
        If (ResponseMsg IsNot Nothing) Then
            If (_IsClient = False) Then
                PerfMonitors.TotalResponses.Increment()
                PerfMonitors.TotalResponsesPerSecond.Increment()
            End If

            ResponseStream = ProcessDataResponse(Compress, Encrypt, RequestHeaders, ResponseStream, Key, IV)
        End If
    End Function

    Private Function GetKey(RequestHeaders As ITransportHeaders) As Byte()
        ' The x-id header carries the symmetric key, Base64-encoded and RSA-encrypted with PKCS#1
        ' v1.5 padding (fOAEP False).
        Return ServerPublicKey.Decrypt(Convert.FromBase64String(RequestHeaders("x-id")), False)
    End Function

    Private Function GetIV(RequestHeaders As ITransportHeaders) As Byte()
        ' The IV travels the same way as the key, in the x-request-id header.
        Return ServerPublicKey.Decrypt(Convert.FromBase64String(RequestHeaders("x-request-id")), False)
    End Function

    Private Function ProcessPublicKeyRequest() As Stream
        Dim ResponseStream As Stream

        PerfMonitors.TotalPublicKeyRequests.Increment()
        PerfMonitors.PublicKeyRequestsPerSecond.Increment()

        ' ExportCspBlob(False) exports only the public parameters, so the private key loaded from
        ' the key file stays on the server.
        ResponseStream = SerializeRSAKey(ServerPublicKey.ExportCspBlob(False))

        Return ResponseStream
    End Function

    Private Function ProcessDataRequest(RequestHeaders As ITransportHeaders, RequestStream As Stream, Key As Byte(), IV As Byte()) As Stream
        Dim S1 As MilerelSymmetricEncryption

        S1 = New MilerelSymmetricEncryption(False)
        Return S1.Decrypt(RequestStream, Key, IV)
    End Function

    Private Function ProcessDataResponse(Compress As Boolean, Encrypt As Boolean, RequestHeaders As ITransportHeaders, ResponseStream As Stream, Key As Byte(), IV As Byte()) As Stream
        If (Compress) Then
            ResponseStream = CompressStream(ResponseStream)
        End If

        If (Encrypt) Then
            Try
                Dim P As MilerelSymmetricEncryption

                P = New MilerelSymmetricEncryption(False)
                ResponseStream = P.Encrypt(False, ResponseStream, Key, IV)
            Catch ex As EncryptionSinkException
                ' When encryption fails, the reply is replaced by a serialized exception that is
                ' neither compressed nor encrypted.
                ResponseStream = SerializeException(ex)
            End Try
        End If

        Return ResponseStream
    End Function

    Private Function ReadRequestHeader(Stream As Stream) As TypeOfRequest
        Dim BR As BinaryReader

        BR = New BinaryReader(Stream)
        ' Reads one byte and casts it; a byte matching no TypeOfRequest member falls to Case Else
        ' in ProcessMessage, and an empty stream makes ReadByte throw EndOfStreamException.
        Return CType(BR.ReadByte, TypeOfRequest)
    End Function

    ''' <summary>
    ''' An absent header or "false" gives False; any other value counts only if its string form is
    ''' exactly "true".
    ''' </summary>
    Private Function ReadEncryptHeader(RequestHeaders As ITransportHeaders)
        If RequestHeaders("x-encrypt") Is Nothing Then
            Return False
        ElseIf (RequestHeaders("x-encrypt") = "false") Then
            Return False
        Else
            Return (RequestHeaders("x-encrypt").ToString = "true")
        End If
    End Function

    Private Function ReadCompressHeader(RequestHeaders As ITransportHeaders)
        ' Anything other than exactly "true", including a missing header, leaves the body
        ' uncompressed.
        If RequestHeaders("x-compress") Is Nothing Then Return False
        Return (RequestHeaders("x-compress").ToString = "true")
    End Function

    Private Function CompressStream(ResponseStream As Stream) As Stream
        Dim Helper As CompressionHelper

        Helper = New CompressionHelper
        Return Helper.Compress(ResponseStream)
    End Function

    Private Function DeCompressStream(RequestStream As Stream) As Stream
        Dim Helper As CompressionHelper

        Helper = New CompressionHelper
        Try
            ' If the body is not valid compressed data, the InvalidDataException is swallowed and
            ' the stream passed in is returned unchanged.
            RequestStream = Helper.Decompress(RequestStream)
        Catch exData As InvalidDataException
        End Try

        Return RequestStream
    End Function

    Private Function SerializeRSAKey(CSP As Byte()) As Stream
        Dim Formatter1 As BinaryFormatter
        Dim BW As BinaryWriter
        Dim MS As MemoryStream

        MS = New MemoryStream
        BW = New BinaryWriter(MS)
        ' Marker 1 goes before the serialized key blob; the client's ReadResponse reads this byte
        ' before deserializing the rest.
        BW.Write(CByte(1))

        Formatter1 = New BinaryFormatter
        Formatter1.Serialize(MS, CSP)
        ' Rewound so the reader starts at the marker byte.
        MS.Position = 0

        Return MS
    End Function

    Private Function SerializeException(TheException As System.Exception) As Stream
        Dim Formatter1 As BinaryFormatter
        Dim BW As BinaryWriter
        Dim MS As MemoryStream

        MS = New MemoryStream
        BW = New BinaryWriter(MS)
        ' Marker 2 goes before the serialized exception; the client deserializes and throws it
        ' when the byte equals TypeOfResponse.Exception.
        BW.Write(CByte(2))

        Formatter1 = New BinaryFormatter
        Formatter1.Serialize(MS, TheException)
        MS.Position = 0

        Return MS
    End Function
#End Region
End Class
End Namespace
