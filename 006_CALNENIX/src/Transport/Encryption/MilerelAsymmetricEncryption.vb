' Manages the RSA keys used to exchange symmetric keys between the client and server channel
' sinks. On the server, GeneratePublicKey writes a full key blob to keys.dat beside the
' application, ReadServerKeys loads and caches it, and CreateRSAEncryptor(False) builds a cached
' 1024-bit provider from it. On the client, RequestPublicKey sends a key-request stream down the
' sink chain, reads the one-byte response marker, and imports the returned public blob into the
' cached client provider. Responses are deserialized through ResponseBinder, which limits the
' accepted types to what each stage expects.
Imports System.IO

Imports System.Security.Cryptography

Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Remoting.Messaging
Imports System.Net.Sockets

Imports CALNENIX.Transport.Encryption

Namespace Transport.Encryption

    <Serializable()> Public Class MilerelAsymmetricEncryption

#Region "Declarations"
        ''' <summary>
        ''' Each provider is created once per instance and reused; every RequestPublicKey call
        ''' overwrites the key held by the client provider.
        ''' </summary>
        Private _ServerRSAProvider As RSACryptoServiceProvider
        Private _ClientRSAProvider As RSACryptoServiceProvider
        ''' <summary>
        ''' Key blob read from keys.dat on the first ReadServerKeys call and kept for the life of
        ''' this instance.
        ''' </summary>
        Private _ServerKeys As Byte()

#End Region

#Region "Constructors"
        Public Sub New()
            ' Blank constructor for Serialization
        End Sub
#End Region

#Region "Public Method"
        ''' <summary>
        ''' Both roles use the machine key store. For the server, the import right after
        ''' construction replaces the provider's own 1024-bit key; for the client, RequestPublicKey
        ''' replaces it later.
        ''' </summary>
        Public Function CreateRSAEncryptor(IsClient As Boolean) As RSACryptoServiceProvider
            Dim C As CspParameters
            If (IsClient) Then
                If (_ClientRSAProvider Is Nothing) Then
                    C = New CspParameters()
                    C.Flags = CspProviderFlags.UseMachineKeyStore
                    _ClientRSAProvider = New RSACryptoServiceProvider(1024, C)
                End If
                Return _ClientRSAProvider
            Else
                If (_ServerRSAProvider Is Nothing) Then
                    C = New CspParameters()
                    C.Flags = CspProviderFlags.UseMachineKeyStore
                    _ServerRSAProvider = New RSACryptoServiceProvider(1024, C)
                    _ServerRSAProvider.ImportCspBlob(ReadServerKeys)
                End If
                Return _ServerRSAProvider
            End If
        End Function

#Region "RSA Client Request"
        Public Function RequestPublicKey(MSG As IMessage, Sink As IClientChannelSink) As RSACryptoServiceProvider
            Dim ResponseHeaders As ITransportHeaders = Nothing
            Dim ResponseStream As Stream = Nothing
            Dim Request As MemoryStream
            Dim Headers As TransportHeaders

            Request = PublicKeyRequestStream()
            Headers = New TransportHeaders()
            ' The server sink reads the request-type byte, and answers with the key, only when
            ' x-encrypt is "true"; with "false" the request goes down its chain as ordinary data.
            If (CALNENIX.Remoting.Globals.Encrypt) Then Headers("x-encrypt") = "true" Else Headers("x-encrypt") = "false"
            If (CALNENIX.Remoting.Globals.Compress) Then Headers("x-compress") = "true" Else Headers("x-compress") = "false"

            Try
              ' The sink fills ResponseHeaders and ResponseStream through its ByRef parameters.
              Sink.ProcessMessage(MSG, Headers, Request, ResponseHeaders, ResponseStream)
            Catch ex As System.Net.Sockets.SocketException
              ' There is an unknown socket exception that gets thrown in my development environment on occasion.  To work
              ' around this problem, I am rethrowing all socket exceptions.  This way, I can better track down the
              ' cause of this socket exception by getting more information about the current operational status of the
              ' machine at the time the error occurs.
              Throw New Exception("A network connectivity issue has been detected. Please retry your operation. If this problem continues then please contact your network administrator.", ex)
            End Try

            ' An exception answer is rethrown inside ReadResponse, so the Else branch is reached
            ' only for other marker values.
            If (ReadResponse(ResponseStream) = TypeOfResponse.RSAPublicKey) Then
                RequestPublicKey = CreateRSAEncryptor(True)
                ' Importing into the cached client provider replaces any key it held from an
                ' earlier call.
                RequestPublicKey.ImportCspBlob(ReadPublicKey(ResponseStream))
            Else
                Throw New EncryptionSinkException("Unable to negotiate Public Key")
            End If
        End Function
#End Region

#Region "RSA Server Key Generation & Retreival"
        Public Sub GeneratePublicKey()
            Dim Formatter1 As BinaryFormatter
            Dim Keys As Byte()
            Dim Encryptor As RSACryptoServiceProvider
            Dim FS As FileStream

            ' A new key pair, kept only in keys.dat: the server needs its private part to decrypt the clients' keys.
            Encryptor = New RSACryptoServiceProvider(1024)
            Encryptor.PersistKeyInCsp = False
            Keys = Encryptor.ExportCspBlob(True)

            Formatter1 = New BinaryFormatter()
            ' FileMode.Create replaces any existing key file; instances that have already read the
            ' keys keep their cached copy.
            FS = New FileStream(KeyFileName, FileMode.Create, FileAccess.ReadWrite)
            Formatter1.Serialize(FS, Keys)
            FS.Close()
        End Sub

        Public Function ReadServerKeys() As Byte()
            Dim FS As FileStream
            Dim Formatter1 As BinaryFormatter

            ' Only the first call touches the disk; if the file is missing, the FileStream
            ' constructor throws FileNotFoundException.
            If (_ServerKeys Is Nothing) Then
                FS = New FileStream(KeyFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
                Formatter1 = New BinaryFormatter
                _ServerKeys = Formatter1.Deserialize(FS)
                FS.Close()
            End If
            Return _ServerKeys
        End Function
#End Region

#End Region

#Region "Support Routines"
        Protected Function KeyFileName() As String
            ' The generator and the reader find the same file only when both run with the same
            ' base directory.
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "keys.dat")
        End Function

#Region "RSA Client Request Support"
        Protected Function PublicKeyRequestStream() As Stream
            Dim BW As BinaryWriter
            Dim MS As MemoryStream

            MS = New MemoryStream
            BW = New BinaryWriter(MS)
            ' The literal 0 picks the Integer overload, so four zero bytes are written; the server
            ' sink reads only the leading byte as the request type.
            BW.Write(0) ' RSA Key Request code.
            MS.Position = 0

            Return MS
        End Function

        Protected Function ReadResponse(Stream As Stream) As TypeOfResponse
            Dim BR As BinaryReader
            Dim Response As TypeOfResponse
            Dim Formatter1 As BinaryFormatter

            BR = New BinaryReader(Stream)
            ' One byte is read; in the server's key answer, the serialized blob follows it
            ' directly.
            Response = BR.ReadByte
            If (Response = TypeOfResponse.Exception) Then
                Formatter1 = New BinaryFormatter()
                ' The binder admits only Exception and types derived from it, so any other payload
                ' fails with SerializationException before an object is built.
                Formatter1.Binder = New ResponseBinder(GetType(Exception))
                Throw CType(Formatter1.Deserialize(Stream), Exception)
            End If
            Return Response
        End Function

        Protected Function ReadPublicKey(ResponseStream As Stream) As Byte()
            Dim Formatter1 As BinaryFormatter

            Formatter1 = New BinaryFormatter()
            ' With Byte() as the expected type, an exception or any unrelated type in the key
            ' position is rejected by the binder.
            Formatter1.Binder = New ResponseBinder(GetType(Byte()))
            Return Formatter1.Deserialize(ResponseStream)
        End Function

        ''' <summary>
        ''' Binds only the types of the kind the server sends in its answer (an exception, or the key's bytes).
        ''' </summary>
        Private Class ResponseBinder
            Inherits System.Runtime.Serialization.SerializationBinder
            Private _Expected As Type

            Public Sub New(Expected As Type)
                _Expected = Expected
            End Sub

            Public Overrides Function BindToType(AssemblyName As String, TypeName As String) As Type
                ' Type.GetType(String) returns Nothing for a type it cannot find, and the next
                ' line treats that as a rejection.
                Dim Found As Type = Type.GetType(TypeName & ", " & AssemblyName)
                ' With _Expected = Exception, an InvalidOperationException passes because it
                ' derives from Exception, while a String payload is refused.
                If (Found Is Nothing OrElse Not _Expected.IsAssignableFrom(Found)) Then Throw New System.Runtime.Serialization.SerializationException("Unexpected type in the server's answer: " & TypeName)
                Return Found
            End Function
        End Class
#End Region

#End Region

    End Class
End Namespace
