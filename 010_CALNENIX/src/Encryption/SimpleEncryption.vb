Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Namespace Encryption
<Serializable()>
Public Class SimpleEncryption
    Implements IDisposable
    Implements IEncryption


#Region "Class Variables"

    Private passwordIterations As Int16 = 2
    Private keySize As Enumerations.Cryptography.EncryptionKeySizes = Enumerations.Cryptography.EncryptionKeySizes.KEY_SIZE_128

    Private Shared _INITVECTOR As String = String.Empty
    Private Shared _SALTVALUE As String = String.Empty
    Private Shared _PASSPHRASE As String = String.Empty

#End Region

#Region "Constructor"
    ''' <summary>
    ''' Create a new instance of the Simple Encryption object.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region

#Region "Encrypt"

    ''' <summary>
    ''' Encrypt the requested string using the simple encryption alogrithm
    ''' </summary>
    ''' <param name="StringToEncrypt">The string to be encrypted</param>
    ''' <returns>Returns a string value containing the encrypted value of "StringToEncrypt" as Encrypted(StringToEncyrpt)</returns>
    ''' <remarks>This method defaults to MD5 encryption to maintain backwards 
    '''  compatibility with prior releases of the security model. Future 
    ''' consumers of this method should encrypt passwords using "SHA1" 
    ''' encryption by specifying the encryption algorithm to be used.</remarks>
    Public Function Encrypt(ByVal StringToEncrypt As String) As String Implements IEncryption.Encrypt
        Try
            Return Encrypt(StringToEncrypt, Enumerations.Cryptography.EncyryptionAlgorithms.MD5)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Encrypt the requested string using the simple encryption alogrithm
    ''' </summary>
    ''' <param name="StringToEncrypt">The string to be encrypted</param>
    '''<param name="Algorithm">The hashing algorithm used to encrypt the string to be encrypted</param> 
    ''' <returns>Returns a string value containing the encrypted value of "StringToEncrypt" as Encrypted(StringToEncyrpt)</returns>
    ''' <remarks>This method has an optional parameter to specify the encryption algorithm to use and defaults to MD5 encryption to maintain backwards compatibility with prior releases 
    ''' of the security model. Future consumers of this method should encrypt passwords using "SHA1" encryption by specifying the encryption algorithm to be used.</remarks>
    Public Function Encrypt(ByVal StringToEncrypt As String, ByVal Algorithm As Enumerations.Cryptography.EncyryptionAlgorithms) As String Implements IEncryption.Encrypt
        Dim cipherText() As Byte
        Dim cryptoStream As CryptoStream
        Dim encryptor As ICryptoTransform

        Dim passwordDerived As PasswordDeriveBytes = Nothing
        Dim initVectorBytes As Byte()
        Dim saltValueBytes As Byte()
        Dim stringBytes As Byte()
        Dim pwdKeyBytes As Byte()
        Dim cipherString As String
        Dim rijndael As RijndaelManaged
        Dim memoryStream As MemoryStream

        Try

            If String.IsNullOrEmpty(StringToEncrypt) OrElse Not EncryptionInstalled Then
                Return String.Empty
            End If

            ' Convert strings defining encryption key characteristics into byte arrays. Let us
            ' assume that strings only contain ASCII codes; if strings contain unicode 
            ' characters, use Unicode class.
            initVectorBytes = ASCIIEncoding.ASCII.GetBytes(_INITVECTOR)
            saltValueBytes = ASCIIEncoding.ASCII.GetBytes(_SALTVALUE)
            stringBytes = UTF8Encoding.UTF8.GetBytes(StringToEncrypt)

            ' Derive encryption key from word password 
            If Algorithm = Enumerations.Cryptography.EncyryptionAlgorithms.MD5 Then
                passwordDerived =
                    New PasswordDeriveBytes(_PASSPHRASE, saltValueBytes, "MD5", passwordIterations)
            Else
                passwordDerived =
                    New PasswordDeriveBytes(_PASSPHRASE, saltValueBytes, "SHA1", passwordIterations)
            End If

            ' Convert key to a byte array adjusting the key size from bits to bytes.
            pwdKeyBytes = passwordDerived.GetBytes(CInt(keySize / 8))

            ' Create uninitialized Rijndael encryption object.
            rijndael = New RijndaelManaged()

            ' It is reasonable to set encryption mode to Cipher Block Chaining
            ' (CBC). Use default options for other symmetric key parameters.
            rijndael.Mode = CipherMode.CBC

            ' Generate encryptor from the existing key bytes and initialization 
            ' vector. Key size will be defined based on the number of the key 
            ' bytes.
            encryptor = rijndael.CreateEncryptor(pwdKeyBytes, initVectorBytes)

            ' Define memory stream which will be used to hold encrypted data.
            memoryStream = New MemoryStream

            ' Define memory stream which will be used to hold encrypted data.
            cryptoStream = New CryptoStream(memoryStream, encryptor, CryptoStreamMode.Write)

            ' Start encrypting.
            cryptoStream.Write(stringBytes, 0, stringBytes.Length)

            ' Finish encrypting.
            cryptoStream.FlushFinalBlock()

            ' Convert our encrypted data from a memory stream into a byte array.
            cipherText = memoryStream.ToArray()

            ' Close both streams.
            memoryStream.Close()
            cryptoStream.Close()

            ' Convert encrypted data into a base64-encoded string.
            ' A common mistake would be to use an Encoding class for that.
            ' It does not work, because not all byte values can be
            ' represented by characters. We are going to be using Base64 encoding
            ' That is designed exactly for what we are trying to do.
            cipherString = Convert.ToBase64String(cipherText)

            ' Return encrypted string.
            Return cipherString

        Catch cex As CryptographicUnexpectedOperationException
            Throw New System.Security.Cryptography.CryptographicException()
        Catch ex2 As CryptographicException
            Throw New System.Security.Cryptography.CryptographicException()
        Catch ex As Exception
            Throw ex
        Finally
            encryptor = Nothing
            initVectorBytes = Nothing
            saltValueBytes = Nothing
            passwordDerived = Nothing
            stringBytes = Nothing
            pwdKeyBytes = Nothing
            rijndael = Nothing
            memoryStream = Nothing
            cryptoStream = Nothing
            cipherString = Nothing
            cipherText = Nothing
            memoryStream = Nothing
            cryptoStream = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Enrypt the Requested integer using the simple encryption alogrithm
    ''' </summary>
    ''' <param name="IntegerToEncrypt">The integer to be encrypted</param>
    ''' <returns>Returns a string value containing the encrypted value of "StringToEncrypt" as Encrypted(IntegerToEncyrpt)</returns>
    ''' <remarks>This method defaults to MD5 encryption to maintain backwards 
    '''  compatibility with prior releases of the security model. Future 
    ''' consumers of this method should encrypt passwords using "SHA1" 
    ''' encryption by specifying the encryption algorithm to be used.</remarks>
    Public Function Encrypt(ByVal IntegerToEncrypt As Integer) As String Implements IEncryption.Encrypt
        Try
            Return Encrypt(IntegerToEncrypt.ToString)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Encrypt the requested boolean using the simple encryption alogrithm
    ''' </summary>
    ''' <param name="BooleanToEncrypt">The boolean to be encrypted</param>
    ''' <returns>Returns a string value containing the encrypted value of "StringToEncrypt" as Encrypted(StringToEncyrpt)</returns>
    ''' <remarks>This method defaults to MD5 encryption to maintain backwards 
    '''  compatibility with prior releases of the security model. Future 
    ''' consumers of this method should encrypt passwords using "SHA1" 
    ''' encryption by specifying the encryption algorithm to be used.</remarks>
    Public Function Encrypt(ByVal BooleanToEncrypt As Boolean) As String Implements IEncryption.Encrypt
        Try
            Return Encrypt(BooleanToEncrypt.ToString)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Encrypt the requested object using the simple encryption alogrithm
    ''' </summary>
    ''' <param name="ObjectToEncrypt">The object to be encrypted</param>
    ''' <returns>Returns a string value containing the encrypted value of "StringToEncrypt" as Encrypted(StringToEncyrpt)</returns>
    ''' <remarks>This method defaults to MD5 encryption to maintain backwards 
    '''  compatibility with prior releases of the security model. Future 
    ''' consumers of this method should encrypt passwords using "SHA1" 
    ''' encryption by specifying the encryption algorithm to be used.</remarks>
    Public Function Encrypt(ByVal ObjectToEncrypt As Object) As String Implements IEncryption.Encrypt
        Try
            Return Encrypt(ObjectToEncrypt.ToString)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "Decrypt"

    ''' <summary>
    ''' Decrypt the requested string using the simple encryption algorithm
    ''' </summary>
    ''' <param name="StringToDecrypt">The string to be Decrypted</param>
    ''' <returns>Returns a string value containing the Decrypted value of "StringToDecrypt" as Encrypted(StringToDecrypt)</returns>
    ''' <remarks>This method defaults to MD5 decryption to maintain backwards 
    '''  compatibility with prior releases of the security model. Future 
    ''' consumers of this method should decrypt passwords using "SHA1" 
    ''' decryption by specifying the decryption algorithm to be used.</remarks>
    Public Function Decrypt(ByVal StringToDecrypt As String) As String Implements IEncryption.Decrypt
        Try
            Return Decrypt(StringToDecrypt, Enumerations.Cryptography.EncyryptionAlgorithms.MD5)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Decrypt the requested string using the simple encryption algorithm
    ''' </summary>
    ''' <param name="StringToDecrypt">The string to be Decrypted</param>
    '''<param name="Algorithm">The cryptography algorithm used to decrypt the string to be encrypted</param> 
    ''' <returns>Returns a string value containing the Decrypted value of "StringToDecrypt" as Encrypted(StringToDecrypt)</returns>
    ''' <remarks>This method has an optional parameter to specify the decryption algorithm to use and defaults to MD5 decryption to maintain backwards compatibility with prior releases 
    ''' of the security model. Future consumers of this method should decrypt passwords using "SHA1" Decryption by specifying the encryption algorithm to be used.</remarks>
    Public Function Decrypt(ByVal StringToDecrypt As String, ByVal Algorithm As Enumerations.Cryptography.EncyryptionAlgorithms) As String Implements IEncryption.Decrypt

        Dim initVectorBytes As Byte()
        Dim saltValueBytes As Byte()
        Dim cipherTextBytes As Byte()
        Dim ex As Exception
        Dim passwordDerived As PasswordDeriveBytes = Nothing
        Dim pwdKeyBytes() As Byte
        Dim rijndael As RijndaelManaged
        Dim decryptor As ICryptoTransform
        Dim memoryStream As MemoryStream
        Dim cryptoStream As CryptoStream
        Dim plainTextBytes As Byte()
        Dim byteCount As Integer
        Dim plainText As String
        Dim hashAlgorithm As Enumerations.Cryptography.EncyryptionAlgorithms

        Try

            If String.IsNullOrEmpty(StringToDecrypt) OrElse Not EncryptionInstalled Then
                Return String.Empty
            End If

            initVectorBytes = ASCIIEncoding.ASCII.GetBytes(_INITVECTOR)
            saltValueBytes = ASCIIEncoding.ASCII.GetBytes(_SALTVALUE)
            ' Convert our ciphertext into a byte array.
            cipherTextBytes = Convert.FromBase64String(StringToDecrypt)
            hashAlgorithm = Algorithm
            ' Derive encryption key from word password 
            If hashAlgorithm = Enumerations.Cryptography.EncyryptionAlgorithms.MD5 Then
                passwordDerived =
                    New PasswordDeriveBytes(_PASSPHRASE, saltValueBytes, "MD5", passwordIterations)
            ElseIf hashAlgorithm = Enumerations.Cryptography.EncyryptionAlgorithms.SHA1 OrElse hashAlgorithm = Enumerations.Cryptography.EncyryptionAlgorithms.TripleDES Then
                passwordDerived =
                    New PasswordDeriveBytes(_PASSPHRASE, saltValueBytes, "SHA1", passwordIterations)
            Else
                Throw New NotSupportedException(
                        "The specified hash algorithm is not supported.")
            End If

            ' Convert key to a byte array adjusting the key size from bits to bytes.
            pwdKeyBytes = passwordDerived.GetBytes(CInt(keySize / 8))

            ' Create uninitialized Rijndael encryption object.
            rijndael = New RijndaelManaged()

            ' It is reasonable to set encryption mode to Cipher Block Chaining
            ' (CBC). Use default options for other symmetric key parameters.
            rijndael.Mode = CipherMode.CBC

            ' Generate decryptor from the existing key bytes and initialization 
            ' vector. Key size will be defined based on the number of the key 
            ' bytes.
            decryptor = rijndael.CreateDecryptor(pwdKeyBytes, initVectorBytes)

            ' Define memory stream which will be used to hold encrypted data.
            memoryStream = New MemoryStream(cipherTextBytes)

            ' Define memory stream which will be used to hold encrypted data.
            cryptoStream = New CryptoStream(memoryStream,
                                            decryptor,
                                            CryptoStreamMode.Read)

            ' Since at this point we don't know what the size of decrypted data
            ' will be, allocate the buffer long enough to hold ciphertext;
            ' plaintext is never longer than ciphertext.
            ReDim plainTextBytes(cipherTextBytes.Length)

            ' Start decrypting.
            byteCount = cryptoStream.Read(plainTextBytes,
                                          0,
                                          plainTextBytes.Length)

            ' Close both streams.
            memoryStream.Close()
            cryptoStream.Close()

            ' Convert decrypted data into a string. 
            ' Let us assume that the original plaintext string was UTF8-encoded.
            plainText = UTF8Encoding.UTF8.GetString(plainTextBytes,
                                                    0,
                                                    byteCount)

            ' Return decrypted string.
            Return plainText

        Catch ex
            Throw New Exception(ex.Message, ex)
        Finally
            initVectorBytes = Nothing
            saltValueBytes = Nothing
            cipherTextBytes = Nothing
            passwordDerived = Nothing
            pwdKeyBytes = Nothing
            If cryptoStream IsNot Nothing Then
                Try
                    cryptoStream.Dispose()
                Catch cex As CryptographicException
                End Try
            End If
            If decryptor IsNot Nothing Then
                decryptor.Dispose()
            End If
            If rijndael IsNot Nothing Then
                rijndael.Clear()
            End If
            rijndael = Nothing
            decryptor = Nothing
            memoryStream = Nothing
            cryptoStream = Nothing
            plainTextBytes = Nothing
            byteCount = Nothing
            plainText = Nothing
        End Try
    End Function

    Public Function Decrypt(ByVal IntegerToDecrypt As Integer) As Integer Implements IEncryption.Decrypt
        Try
            Return CInt(Me.Decrypt(IntegerToDecrypt.ToString))
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Decrypt(ByVal BooleanToDecrypt As Boolean) As Boolean Implements IEncryption.Decrypt
        Try
            Return CType(Me.Decrypt(BooleanToDecrypt.ToString), Boolean)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Decrypt(ByVal ObjectToDecrypt As Object) As Object Implements IEncryption.Decrypt
        Try
            Return Me.Decrypt(ObjectToDecrypt.ToString)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        keySize = Nothing
        passwordIterations = Nothing
    End Sub

    Public ReadOnly Property EncryptionInstalled As Boolean Implements IEncryption.EncryptionInstalled
        Get
            If String.IsNullOrEmpty(_INITVECTOR) Then
                If File.Exists("EncryptionKeys.Dat") Then
                    Dim fstream As FileStream = Nothing
                    Dim binReader As BinaryReader = Nothing
                    Try

                        fstream = New FileStream("EncryptionKeys.Dat", FileMode.Open, FileAccess.Read)
                        binReader = New BinaryReader(fstream)

                        Dim initVector As String = binReader.ReadString
                        _SALTVALUE = binReader.ReadString
                        _PASSPHRASE = binReader.ReadString
                        _INITVECTOR = initVector

                    Finally
                        If binReader IsNot Nothing Then
                            binReader.Close()
                        End If
                        If fstream IsNot Nothing Then
                            fstream.Close()
                        End If
                    End Try
                Else
                    _SALTVALUE = "SALT-PLACEHOLDER"
                    _PASSPHRASE = "PASSPHRASE-PLACEHOLDER"
                    _INITVECTOR = "IV-PLACEHOLDER16"
                End If
            End If
            Return (Not String.IsNullOrEmpty(_INITVECTOR))
        End Get
    End Property

#End Region



End Class
End Namespace
