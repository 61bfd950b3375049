' Encrypts and decrypts message bodies with Rijndael, a 256-bit key and zero padding. A
' client-side instance generates its own key and IV at construction, while the server passes in
' the key and IV it recovered from the request headers. Encrypt copies the input through a
' CryptoStream in 1024-byte chunks, writing a one-byte request marker in front when asked, and
' returns a rewound MemoryStream. Decrypt does the reverse from the input's current position.
Imports System.IO
Imports System.Security.Cryptography
Imports CALNENIX.Transport.Encryption

Namespace Transport.Encryption

    <Serializable()> Public Class MilerelSymmetricEncryption

#Region "Declarations"
        Private Const BUFFER_SIZE As Integer = 1024

        ''' <summary>
        ''' Set only by GenerateNewKey, so they stay Nothing on instances built with IsClient False.
        ''' </summary>
        Private _Key As Byte()
        Private _IV As Byte()
#End Region

#Region "Constructors"
        Public Sub New(IsClient As Boolean)
            If (IsClient) Then GenerateNewKey()
        End Sub
#End Region

#Region "Properties"
        Public ReadOnly Property Key() As Byte()
            Get
                Return _Key
            End Get
        End Property

        Public ReadOnly Property IV() As Byte()
            Get
                Return _IV
            End Get
        End Property
#End Region

#Region "Encryption/Decryption"
        Public Function Encrypt(IsClient As Boolean, InputStream As Stream, Key As Byte(), IV As Byte()) As Stream
            Dim CryptoTransform As ICryptoTransform
            Dim CryptoStream As CryptoStream
            Dim Encrypted As MemoryStream
            Dim Decrypted As MemoryStream
            Dim Bytes As Byte()
            Dim Read As Integer

            ' Encrypt and Decrypt each build a fresh algorithm object, so both ends need the same
            ' settings in CreateSymmetricEncryptionObject.
            CryptoTransform = CreateSymmetricEncryptionObject.CreateEncryptor(Key, IV)
            Encrypted = New MemoryStream()

            Try
                If (IsClient) Then
                    ' On the client the marker byte is written unencrypted ahead of the cipher
                    ' text, and the server's ReadRequestHeader reads it before decrypting the
                    ' rest.
                    Encrypted = EncryptedStreamRequest()
                End If

                CryptoStream = New CryptoStream(Encrypted, CryptoTransform, CryptoStreamMode.Write)
                Try
                    Bytes = New Byte(BUFFER_SIZE - 1) {}
                    Do While (InlineAssignHelper(Read, InputStream.Read(Bytes, 0, BUFFER_SIZE)) > 0)
                        CryptoStream.Write(Bytes, 0, Read)
                    Loop
                    ' The final partial block, zero-padded to 16 bytes, is written only by
                    ' FlushFinalBlock.
                    CryptoStream.FlushFinalBlock()

                    Decrypted = New MemoryStream()
                    ' The cipher text is copied out because disposing the CryptoStream closes
                    ' Encrypted, and the outer Finally disposes it as well.
                    Encrypted.WriteTo(Decrypted)
                    Decrypted.Position = 0
                Finally
                    If (CryptoStream IsNot Nothing) Then CryptoStream.Dispose()
                End Try
                Decrypted.Position = 0

                Return Decrypted
            Finally
                If (CryptoTransform IsNot Nothing) Then
                    CryptoTransform.Dispose()
                    CryptoTransform = Nothing
                End If
                If (Encrypted IsNot Nothing) Then
                    Encrypted.Dispose()
                    Encrypted = Nothing
                End If
            End Try
        End Function

        Public Function Decrypt(InputStream As Stream, Key As Byte(), IV As Byte()) As Stream
            Dim Output As MemoryStream
            Dim CryptoTransform As ICryptoTransform
            Dim CryptoStream As CryptoStream
            Dim Read As Integer
            Dim Bytes As Byte()

            ' Zero padding is not removed on decryption: a 20-byte plaintext encrypts to 32 bytes
            ' and decrypts back to 32 bytes, the last 12 of them zeros.
            CryptoTransform = CreateSymmetricEncryptionObject.CreateDecryptor(Key, IV)
            Try
                Output = New MemoryStream()
                ' Reads InputStream from its current position, which on the server is just past
                ' the request-type byte.
                CryptoStream = New CryptoStream(InputStream, CryptoTransform, CryptoStreamMode.Read)
                Try
                    Bytes = New Byte(BUFFER_SIZE - 1) {}
                    Do While (InlineAssignHelper(Read, CryptoStream.Read(Bytes, 0, BUFFER_SIZE)) > 0)
                        Output.Write(Bytes, 0, Read)
                    Loop
                Finally
                    If (CryptoStream IsNot Nothing) Then CryptoStream.Dispose()
                End Try
                Output.Position = 0

                Return Output
            Finally
                If (CryptoTransform IsNot Nothing) Then
                    CryptoTransform.Dispose()
                    CryptoTransform = Nothing
                End If
            End Try
        End Function

        ''' <summary>
        ''' Lets the read loops assign and test the byte count in one expression, which VB has no
        ''' operator for.
        ''' </summary>
        Protected Function InlineAssignHelper(Of T)(ByRef Target As T, ByVal Value As T) As T
            Target = Value
            Return Value
        End Function

#End Region

#Region "Encrypted Request Initialization"
        Protected Function EncryptedStreamRequest() As Stream
            Dim W As BinaryWriter
            Dim MS As MemoryStream

            MS = New MemoryStream
            W = New BinaryWriter(MS)
            W.Write(CByte(1))

            Return MS
        End Function
#End Region

#Region "Symmetric Algorithm"
        Protected Function CreateSymmetricEncryptionObject() As SymmetricAlgorithm
            Dim Algorithm As SymmetricAlgorithm

            Algorithm = New RijndaelManaged()
            ' KeySize 256 means a 32-byte key; the block size stays at the default 128 bits, so
            ' the IV is 16 bytes.
            Algorithm.KeySize = 256
            Algorithm.Padding = PaddingMode.Zeros

            Return Algorithm
        End Function

        Protected Sub GenerateNewKey()
            Dim Algorithm As SymmetricAlgorithm

            Algorithm = CreateSymmetricEncryptionObject()
            Algorithm.GenerateKey()
            _Key = Algorithm.Key
            Algorithm.GenerateIV()
            _IV = Algorithm.IV
            Algorithm = Nothing
        End Sub
#End Region

    End Class
End Namespace
