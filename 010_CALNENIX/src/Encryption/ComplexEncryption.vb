Imports System
Imports System.Configuration
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Namespace Encryption

''' <summary> Complex Encryption Class </summary>
<Serializable()> Public Class ComplexEncryption
    Implements IEncryption, IEncryptionSetup


#Region "Constants"
    ''' <summary> The server configuration File Name. </summary>
    Private Const C_ServerConfigurationFileName As String = "Keys.Calnenix.Server"
    ''' <summary> The user Configuration Configuration File Name. </summary>
    Private Const C_UserConfigurationFileName As String = "Keys.Calnenix.User"
    ''' <summary> The Calnenix Level 1 Configuration File Name </summary>
    Private Const C_CalnenixLevel1FileName As String = "Keys.Calnenix.Level1"
    ''' <summary> The Calnenix Level 2 Configuration File Name </summary>
    Private Const C_CalnenixLevel2FileName As String = "Keys.Calnenix.Level2"

#End Region

#Region "Variables"
    ''' <summary> Location of the current configuration file to use.</summary>
    Private _ConfigurationToUse As Enumerations.Encryption.CalnenixEncryptionFiles
    ''' <summary> A reference to the encryption object for the encryption configuration file being used. </summary>
    Private _ConfigurationFileEncryption As ConfigurationFileEncryption
    ''' <summary> The name of the configuration file currently being used. </summary>
    Private _FileName As String
    ''' <summary> A flag to determine if encryption is fully initialized. </summary>
    Private _EncryptionInstalled As Boolean = False
#End Region

#Region "Constructors"

    ''' <summary> Constructor. </summary>
    Public Sub New()
        _FileName = C_ServerConfigurationFileName
        Me.ConfigurationToUse = Enumerations.Encryption.CalnenixEncryptionFiles.ServerConfiguration
    End Sub
    ''' <summary> Constructor sets the file to encrypt.. </summary>
    ''' <param name="ConfigurationToUse"> The configuration file to use. </param>
    Public Sub New(ConfigurationToUse As Enumerations.Encryption.CalnenixEncryptionFiles)

        Select Case ConfigurationToUse
            Case Enumerations.Encryption.CalnenixEncryptionFiles.ServerConfiguration
                Me._FileName = C_ServerConfigurationFileName
            Case Enumerations.Encryption.CalnenixEncryptionFiles.UserConfiguration
                Me._FileName = C_UserConfigurationFileName
            Case Enumerations.Encryption.CalnenixEncryptionFiles.SensitiveCalnenixDataLevel1
                Me._FileName = C_CalnenixLevel1FileName
            Case Enumerations.Encryption.CalnenixEncryptionFiles.SensitiveCalnenixDataLevel2
                Me._FileName = C_CalnenixLevel2FileName
            Case Else
                Throw New ArgumentOutOfRangeException("ConfigurationToUse", ConfigurationToUse.ToString)
        End Select

        Me.ConfigurationToUse = ConfigurationToUse
        Me._EncryptionInstalled = True
    End Sub
#End Region

#Region "Initialization"
    ''' <summary> Initialize Wrapper for Complex Encryption Values</summary>
    ''' <param name="Algorithm"> The Encryption Algorithm used by the Hashing Algorithm</param>
    ''' <param name="Encoding"> The Encyption Encoding to use.</param>
    ''' <param name="KeySize"> The Hashing KeySize Value. </param>
    ''' <param name="InitialVector"> The Initialization Vector.</param>
    ''' <param name="SaltValue"> The Password Salt Value </param>
    ''' <param name="PassPhrase"> The Pass Phrase used to initialize the Encryption</param>
    ''' <param name="PasswordIterations"> Number of iterations to use in the initialization process. </param>
    Private Sub Initialize(ByVal Algorithm As Enumerations.Encryption.EncyryptionAlgorithms,
                           ByVal Encoding As Enumerations.Encryption.EncryptionEncoding,
                           ByVal KeySize As Enumerations.Encryption.EncryptionKeySizes,
                           ByVal InitialVector As String,
                           ByVal SaltValue As String,
                           ByVal PassPhrase As String,
                           ByVal PasswordIterations As Integer)


        If Algorithm <> Enumerations.Encryption.EncyryptionAlgorithms.SHA1 Then _
            Throw New ArgumentOutOfRangeException("HashAlgorithm", "Unknown Hash Algorithm")

        If (Encoding <> Enumerations.Encryption.EncryptionEncoding.ENCODING_ASCII And
            Encoding <> Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF7 And
            Encoding <> Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF8) _
            Then Throw New ArgumentOutOfRangeException("Encoding", "Unknown Encoding Value")

        If KeySize < 128 Or KeySize > 256 Then Throw New ArgumentOutOfRangeException("KeySize",
                                                                                     "Value must be Between 128 and 256")
        If InitialVector Is Nothing Or InitialVector = String.Empty Then Throw New ArgumentNullException(
            "Initial Vector", "Value cannot be empty.")

        If SaltValue Is Nothing Or SaltValue = String.Empty Then Throw New ArgumentNullException("SaltValue",
                                                                                                "Value cannot be empty.")

        If PassPhrase Is Nothing Or PassPhrase = String.Empty Then Throw New ArgumentNullException("PassPhrase",
                                                                                                  "Value cannot be empty.")

        If PasswordIterations = Nothing Then Throw New ArgumentOutOfRangeException("PasswordIterations",
                                                                                   "Value Must Be Greater Than Zero.")
        ' Set the Encryption Values
        Me.Algorithm = Algorithm
        Me.KeySize = KeySize
        Me.InitialVector = InitialVector
        Me.SaltValue = SaltValue
        Me.PasswordPhrase = PassPhrase
        Me.PasswordIterations = PasswordIterations
    End Sub
#End Region

#Region "Properties"
    ''' <summary> The Encrypted Configuration File's Data Row</summary>

    Friend ReadOnly Property Row As DataRow
        Get
            Return _ConfigurationFileEncryption._DR
        End Get
    End Property

    ''' <summary> A Reference to the underlined Dataset</summary>
    Friend ReadOnly Property Dataset As DataSet
        Get
            Return _ConfigurationFileEncryption._DS
        End Get
    End Property
    ''' <summary> Status of Encryption Installation
    ''' <para>Will Prevent the need for wrapper class
    ''' to try/catch in each function to determine if
    ''' it is installed.
    ''' </para>
    ''' </summary>
    ''' <remarks> This cannot be set outside of this class. </remarks>
    Public ReadOnly Property EncryptionInstalled As Boolean Implements IEncryption.EncryptionInstalled

        Get
            Return _EncryptionInstalled
        End Get

    End Property

    ''' <summary> Configuration File to use. </summary>
    ''' <remarks> Setting the Configuration updates the FileName property. </remarks>
    Public Property ConfigurationToUse As Enumerations.Encryption.CalnenixEncryptionFiles Implements IEncryptionSetup.ConfigurationToUse
        Get
            ConfigurationToUse = _ConfigurationToUse
        End Get
        Set
            _ConfigurationToUse = Value
            Select Case Value
                Case Enumerations.Encryption.CalnenixEncryptionFiles.ServerConfiguration
                    _FileName = C_ServerConfigurationFileName
                Case Enumerations.Encryption.CalnenixEncryptionFiles.UserConfiguration
                    _FileName = C_UserConfigurationFileName
                Case Enumerations.Encryption.CalnenixEncryptionFiles.SensitiveCalnenixDataLevel1
                    _FileName = C_CalnenixLevel1FileName
                Case Enumerations.Encryption.CalnenixEncryptionFiles.SensitiveCalnenixDataLevel2
                    _FileName = C_CalnenixLevel2FileName
                Case Else
                    _EncryptionInstalled = False
                    Throw New ArgumentOutOfRangeException("ConfigurationToUse", Value.ToString)
            End Select

            ' try to initialize the encryption system.
            Try
                _ConfigurationFileEncryption = New ConfigurationFileEncryption(_FileName)
                _EncryptionInstalled = True
            Catch ex As Exception
                _EncryptionInstalled = False
            End Try
        End Set
    End Property

    ''' <summary> Algorithm to use for Encryption ( Read Only)</summary>
    ''' <para> Reference Value Only, AES is always used when initialized in ASP.net </para>
    ''' <remarks>Setting the value will overwrite any encrypted value being used.</remarks>
    Public Property Algorithm As Enumerations.Encryption.EncyryptionAlgorithms Implements IEncryptionSetup.Algorithm
        Get
            Algorithm = Enumerations.Encryption.EncyryptionAlgorithms.SHA1
        End Get
        Set
            Me.Row("Algorithm") = Me._ConfigurationFileEncryption.Encrypt("0")
        End Set
    End Property

    ''' <summary> Retrieves the Encryption Encoding method to use for encrypting the data.. </summary>
    ''' <remarks> Set's the Encryption Encoding Method </remarks>
    Public Property Encoding As Enumerations.Encryption.EncryptionEncoding Implements IEncryptionSetup.Encoding
        Get
            Dim tmpString As String = _ConfigurationFileEncryption.Decrypt(Me.Row("Encoding"))
            Select Case tmpString
                Case "0"
                    Encoding = Enumerations.Encryption.EncryptionEncoding.ENCODING_ASCII
                Case "1"
                    Encoding = Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF7
                Case "2"
                    Encoding = Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF8
                Case "3"
                    Encoding = Enumerations.Encryption.EncryptionEncoding.ENCODING_UNICODE
                Case Else
            End Select
        End Get
        Set(value As Enumerations.Encryption.EncryptionEncoding)
            Select Case value
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_ASCII
                    Me.Row("Encoding") = Me._ConfigurationFileEncryption.Encrypt("0")
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF7
                    Me.Row("Encoding") = Me._ConfigurationFileEncryption.Encrypt("1")
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF8
                    Me.Row("Encoding") = Me._ConfigurationFileEncryption.Encrypt("2")
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UNICODE
                    Me.Row("Encoding") = Me._ConfigurationFileEncryption.Encrypt("3")
                Case Else
                    Throw _
                        New ArgumentOutOfRangeException("Set Value", value, "Unknown Encoding Value")
            End Select
        End Set
    End Property

    ''' <summary> Retrieves the Initial Vector used to initialize the Hashing Algorithm. </summary>
    ''' <remarks> Saves the <paramref name="InitialVector">InitialVector</paramref>to the encrypted storage. </remarks>
    Public Property InitialVector As String Implements IEncryptionSetup.InitialVector
        Get
            Return _ConfigurationFileEncryption.Decrypt(Me.Row("IV")).ToString
        End Get
        Set
            Me.Row("IV") = Me._ConfigurationFileEncryption.Encrypt(Value.ToString)
        End Set
    End Property

    ''' <summary> Retrieves the encrypted Hash KeySize to use.. </summary>
    ''' <remarks> Sets the Hash KeySize. </remarks>
    Public Property KeySize As Enumerations.Encryption.EncryptionKeySizes Implements IEncryptionSetup.KeySize
        Get
            Dim tmpString As String = _ConfigurationFileEncryption.Decrypt(Me.Row("KeySize"))
            Select Case tmpString
                Case "128"
                    KeySize = Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_128
                Case "192"
                    KeySize = Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_192
                Case "256"
                    KeySize = Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_256
                Case Else
            End Select
        End Get
        Set(value As Enumerations.Encryption.EncryptionKeySizes)
            Select Case value
                Case Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_128
                    Me.Row("KeySize") = _ConfigurationFileEncryption.Encrypt("128")
                Case Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_192
                    Me.Row("KeySize") = _ConfigurationFileEncryption.Encrypt("192")
                Case Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_256
                    Me.Row("KeySize") = _ConfigurationFileEncryption.Encrypt("256")
            End Select
        End Set
    End Property

    ''' <summary> Retrieves the number of iterations to use in the encryption. </summary>
    ''' <remarks> Set and retrieve the number of iterations to use before considering the Phrase valid. </remarks>
    Public Property PasswordIterations As Integer Implements IEncryptionSetup.PasswordIterations
        Get
            Return _ConfigurationFileEncryption.Decrypt(Me.Row("PasswordIterations"))
        End Get
        Set
            Me.Row("PasswordIterations") = _ConfigurationFileEncryption.Encrypt(Value.ToString)
        End Set
    End Property

    ''' <summary> Retrieves the Pass Phrase to use for Encryption.</summary>
    ''' <remarks> Sets the Pass Phrase to use for encryption.</remarks>
    Public Property PasswordPhrase As String Implements IEncryptionSetup.PasswordPhrase
        Get
            Return _ConfigurationFileEncryption.Decrypt(Me.Row("PassPhrase"))
        End Get
        Set
            Me.Row("PassPhrase") = Me._ConfigurationFileEncryption.Encrypt(Value.ToString)
        End Set
    End Property
    ''' <summary> Returns a 32-bit alpha-number combination before the values are encrypted.</summary>
    ''' <remarks> Set the Private Key Value.</remarks>
    Public Property PrivateKey As String Implements IEncryptionSetup.PrivateKey
        Get
            Return _ConfigurationFileEncryption.Decrypt(Me.Row("PrivateKey"))
        End Get
        Set
            Me.Row("PrivateKey") = Me._ConfigurationFileEncryption.Encrypt(Value.ToString)
        End Set
    End Property

    Public Property SaltValue As String Implements IEncryptionSetup.SaltValue
        Get
            Return _ConfigurationFileEncryption.Decrypt(Me.Row("SaltValue"))
        End Get
        Set
            Me.Row("SaltValue") = Me._ConfigurationFileEncryption.Encrypt(Value.ToString)
        End Set
    End Property

    ''' <summary> The last date the file was updated. </summary>
    Public ReadOnly Property DateUpdated As DateTime
        Get
            If Me.Row("DateUpdated") Is Nothing OrElse IsDBNull(Me.Row("DateUpdated")) Then
                Return DateTime.MinValue
            Else
                Return CDate(Me.Row("DateUpdated"))
            End If
        End Get
    End Property

    ''' <summary> An indicator if any changes have been made to the encrypted file. </summary>
    Public ReadOnly Property IsDirty As Boolean Implements IEncryptionSetup.IsDirty
        Get
            Return Me.Dataset.HasChanges
        End Get
    End Property
#End Region

#Region "Methods"
    ''' <summary> Validates all items currently set in the encryption.</summary>
    ''' <returns>Returns an error if any of the items are not properly configured.</returns>
    ''' <remarks>Properties return the decrypted value so that comparisions it work as expected.</remarks>
    ''' <exception cref="ArgumentOutOfRangeException">event value does not exist in list of values.</exception>
    ''' <exception cref="ArgumentException">The argument does not meet length requirements.</exception>
    Public Function Validate() As Boolean Implements IEncryptionSetup.Validate

        If Me.Algorithm <> Enumerations.Encryption.EncyryptionAlgorithms.SHA1 Then _
            Throw New ArgumentOutOfRangeException("Algorithm", Me.Algorithm, "Unknown Algorithm Value.")

        If Me.InitialVector = "" Or Me.InitialVector = String.Empty Then _
            Throw _
                New ArgumentException("Value must be exactly 16 alpha-numeric characters in length.", "Initial Vector")

        If Len(Me.InitialVector) <> 16 Then _
            Throw _
                New ArgumentException("Value must be exactly 16 alpha-numeric characters in length.", "Initial Vector")

        If Me.KeySize <> Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_128 And
           Me.KeySize <> Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_192 And
           Me.KeySize <> Enumerations.Encryption.EncryptionKeySizes.KEY_SIZE_256 Then _
            Throw _
                New ArgumentOutOfRangeException("KeySize", Me.KeySize, "Unknown Keysize Value.")

        If Me.PasswordIterations < 1 Then _
            Throw New ArgumentException("Password Iterations Must Be Greater than or equal to 1.",
                                        "Password Iterations")

        If Me.PasswordPhrase = "" Or Me.PasswordPhrase = String.Empty Then _
            Throw New ArgumentException("Password Phrase cannot be empty.", "Password Phrase")


        If Me.SaltValue = "" Or Me.SaltValue = String.Empty Then _
            Throw New ArgumentException("Salt Value cannot be empty.", "Salt Value")

        Return True
    End Function

    ''' <summary> Returns a 32-bit alpha-number combination before the values are encrypted.</summary>
    ''' <returns>A random value.</returns>
    Public Function GenerateRandomValue() As String Implements IEncryptionSetup.GenerateRandomValue
        Dim cryptoProvider As RijndaelManaged = CType(Rijndael.Create(), RijndaelManaged)

        Return System.Text.ASCIIEncoding.ASCII.GetString(cryptoProvider.Key)
    End Function

    ''' <summary> Saves the file back to disk.</summary>
    ''' <returns> true if the file was successfully updated.</returns>
    Public Function Save() As Boolean Implements IEncryptionSetup.Save

        Me.Row("DateUpdated") = DateTime.Now
        Me.Dataset.WriteXml(_FileName, XmlWriteMode.WriteSchema)
        Me.Dataset.AcceptChanges()
        Return True
    End Function

    ''' <summary> Encrypt a string. </summary>
    ''' <param name="StringToEncrypt"> The plaintext to encrypt.</param>
    ''' <returns> The string encrypted with the default Algorithm.</returns>
    Public Function Encrypt(StringToEncrypt As String) As String Implements IEncryption.Encrypt
        Try
            Return Me.Encrypt(StringToEncrypt, Enumerations.Cryptography.EncyryptionAlgorithms.SHA1)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

    ''' <summary> Encrypt a string. </summary>
    ''' <param name="StringToEncrypt"> The plaintext to encrypt.</param>
    ''' <param name="Algorithm"> The algorithm to use to encrypt the string.</param>
    ''' <returns> The string encrypted with the appropriate Algorithm.</returns>
    Public Function Encrypt(StringToEncrypt As String,
                            Algorithm As Enumerations.Cryptography.EncyryptionAlgorithms) _
        As String Implements IEncryption.Encrypt

        Dim TmpEncryptedString As String = Nothing

        ' Local Variables
        Dim TmpCipherText As Byte() = Nothing
        Dim TmpPlainText As Byte() = Nothing
        Dim TmpInitialVector As Byte() = Nothing
        Dim TmpSaltValue As Byte() = Nothing
        Dim TmpPassPhrase As PasswordDeriveBytes = Nothing

        Dim TmpKeySize As Integer
        Dim tmpEncryptor As ICryptoTransform
        Dim tmpMemoryStream As MemoryStream
        Dim tmpCryptoStream As CryptoStream
        Dim tmpRijndael As RijndaelManaged
        Try
            Select Case Me.Encoding
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_ASCII
                    TmpInitialVector = System.Text.Encoding.ASCII.GetBytes(Me.InitialVector)
                    TmpSaltValue = System.Text.Encoding.ASCII.GetBytes(Me.SaltValue)
                    TmpPlainText = System.Text.Encoding.ASCII.GetBytes(StringToEncrypt)
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF7
                    TmpInitialVector = System.Text.Encoding.UTF7.GetBytes(Me.InitialVector)
                    TmpSaltValue = System.Text.Encoding.UTF7.GetBytes(Me.SaltValue)
                    TmpPlainText = System.Text.Encoding.UTF7.GetBytes(StringToEncrypt)
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF8
                    TmpInitialVector = System.Text.Encoding.UTF8.GetBytes(Me.InitialVector)
                    TmpSaltValue = System.Text.Encoding.UTF8.GetBytes(Me.SaltValue)
                    TmpPlainText = System.Text.Encoding.UTF8.GetBytes(StringToEncrypt)
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UNICODE
                    TmpInitialVector = System.Text.Encoding.Unicode.GetBytes(Me.InitialVector)
                    TmpSaltValue = System.Text.Encoding.Unicode.GetBytes(Me.SaltValue)
                    TmpPlainText = System.Text.Encoding.Unicode.GetBytes(StringToEncrypt)
            End Select

            TmpPassPhrase = New PasswordDeriveBytes(Me.PasswordPhrase, TmpSaltValue, "SHA1",
                                                    Me.PasswordIterations)

            ' Use the password phrase to create the encryption key.(password.getbytes(# of bits / 8)
            TmpKeySize = Me.KeySize / 8
            TmpCipherText = TmpPassPhrase.GetBytes(TmpKeySize)

            tmpRijndael = New RijndaelManaged
            Select Case Encoding
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_ASCII
                    tmpRijndael.BlockSize = 128
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UNICODE
                    tmpRijndael.BlockSize = 256
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF7
                    tmpRijndael.BlockSize = 128
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF8
                    tmpRijndael.BlockSize = 128
            End Select
            tmpRijndael.Mode = CipherMode.CBC
            tmpEncryptor = tmpRijndael.CreateEncryptor(TmpCipherText, TmpInitialVector)

            tmpMemoryStream = New MemoryStream
            tmpCryptoStream = New CryptoStream(tmpMemoryStream, tmpEncryptor, CryptoStreamMode.Write)
            tmpCryptoStream.Write(TmpPlainText, 0, TmpPlainText.Length)
            tmpCryptoStream.FlushFinalBlock()
            TmpCipherText = tmpMemoryStream.ToArray
            tmpMemoryStream.Close()
            tmpCryptoStream.Close()

            'Convert Byte Array to Base64 string
            TmpEncryptedString = Convert.ToBase64String(TmpCipherText)
            Return TmpEncryptedString
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        Finally
            tmpEncryptor = Nothing
            TmpInitialVector = Nothing
            TmpSaltValue = Nothing
            TmpPassPhrase = Nothing

            TmpPlainText = Nothing
            TmpCipherText = Nothing
            tmpRijndael = Nothing
            tmpMemoryStream = Nothing
            tmpCryptoStream = Nothing
            TmpEncryptedString = Nothing
            TmpCipherText = Nothing

            tmpMemoryStream = Nothing
            tmpCryptoStream = Nothing
        End Try
    End Function

    ''' <summary> Encrypt a integer. </summary>
    ''' <param name="integerToEncrypt"> The number to encrypt.</param>
    ''' <returns> The encrypted string.</returns>
    Public Function Encrypt(integerToEncrypt As Integer) As String Implements IEncryption.Encrypt
        Try
            Return Me.Encrypt(integerToEncrypt.ToString)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

    ''' <summary> Encrypt a boolean value. </summary>
    ''' <param name="BooleanToEncrypt"> The string to encrypt. </param>
    ''' <returns> The encrypted value.</returns>
    Public Function Encrypt(BooleanToEncrypt As Boolean) As String Implements IEncryption.Encrypt
        Try
            Return Me.Encrypt(BooleanToEncrypt.ToString)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

    ''' <summary> Encrypt a string..</summary>
    ''' <param name="objectToEncrypt"> The string to encrypt. </param>
    ''' <returns> The encrypted value.</returns>
    Public Function Encrypt(objectToEncrypt As Object) As String Implements IEncryption.Encrypt
        Try
            Return Encrypt(objectToEncrypt.ToString)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

    ''' <summary> Decrypt an encrypted string. </summary>
    ''' <param name="StringToDecrypt"> The encrypted string to decrypt.</param>
    ''' <returns> The decrypted string.</returns>
    Public Function Decrypt(StringToDecrypt As String) As String Implements IEncryption.Decrypt
        Try
            Return Me.Decrypt(StringToDecrypt, Enumerations.Cryptography.EncyryptionAlgorithms.SHA1)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

    ''' <summary> Decrypt an encrypted string. </summary>
    ''' <param name="StringToDecrypt"> The encrypted string to decrypt.</param>
    ''' <param name="Algorithm"> The Algorithm used to Decrypt the specified string.</param>
    ''' <returns> The decrypted string.</returns>
    Public Function Decrypt(StringToDecrypt As String,
                            Algorithm As Enumerations.Cryptography.EncyryptionAlgorithms) _
        As String Implements IEncryption.Decrypt
        Dim tmpDecryptedString As String = Nothing
        ' Local Variables
        Dim TmpPlainText As Byte() = Nothing
        Dim TmpCipherText As Byte()
        Dim TmpInitialVector As Byte() = Nothing
        Dim TmpSaltValue As Byte() = Nothing
        Dim TmpPassPhrase As PasswordDeriveBytes = Nothing
        Dim TmpKeySize As Integer
        Dim tmpDecoder As ICryptoTransform
        Dim tmpMemoryStream As MemoryStream
        Dim tmpCryptoStream As CryptoStream
        Dim tmpMarshalStringLength As Integer
        Dim tmpRijndael As RijndaelManaged
        Dim plainTextBuffer As Byte()
        Dim tmpTextEncoding As System.Text.Encoding = System.Text.Encoding.UTF8

        Try
            ' Convert Initial Vector and Salt to The Appropriate Encoding.
            Select Case Encoding
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_ASCII
                    TmpInitialVector = System.Text.Encoding.ASCII.GetBytes(Me.InitialVector)
                    TmpSaltValue = System.Text.Encoding.ASCII.GetBytes(Me.SaltValue)
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UNICODE
                    TmpInitialVector = System.Text.Encoding.Unicode.GetBytes(Me.InitialVector)
                    TmpSaltValue = System.Text.Encoding.Unicode.GetBytes(Me.SaltValue)
                    tmpTextEncoding = System.Text.Encoding.Unicode
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF7
                    TmpInitialVector = System.Text.Encoding.UTF7.GetBytes(Me.InitialVector)
                    TmpSaltValue = System.Text.Encoding.UTF7.GetBytes(Me.SaltValue)
                    tmpTextEncoding = System.Text.Encoding.UTF7
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF8
                    TmpInitialVector = System.Text.Encoding.UTF8.GetBytes(Me.InitialVector)
                    TmpSaltValue = System.Text.Encoding.UTF8.GetBytes(Me.SaltValue)
            End Select

            ' Convert The Encrypted String to Byte Array
            TmpCipherText = System.Convert.FromBase64String(StringToDecrypt)

            ' Create the passphrase hash based upon the setup variables.
            TmpPassPhrase = New PasswordDeriveBytes(Me.PasswordPhrase, TmpSaltValue, "SHA1",
                                                    Me.PasswordIterations)

            ' Use the password phrase to create the encryption key.(password.getbytes(# of bits / 8)
            TmpKeySize = Me.KeySize / 8
            TmpPlainText = TmpPassPhrase.GetBytes(TmpKeySize)

            ' Create an instance of the Rijndael cipher to perform the decryption.
            tmpRijndael = New RijndaelManaged
            tmpRijndael.Mode = CipherMode.CBC
            Select Case Encoding
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_ASCII
                    tmpRijndael.BlockSize = 128
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UNICODE
                    tmpRijndael.BlockSize = 256
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF7
                    tmpRijndael.BlockSize = 128
                Case Enumerations.Encryption.EncryptionEncoding.ENCODING_UTF8
                    tmpRijndael.BlockSize = 128
            End Select

            tmpDecoder = tmpRijndael.CreateDecryptor(TmpPlainText, TmpInitialVector)

            ' Initialize Streams..
            tmpMemoryStream = New MemoryStream(TmpCipherText)
            tmpCryptoStream = New CryptoStream(tmpMemoryStream, tmpDecoder, CryptoStreamMode.Read)

            plainTextBuffer = New Byte(TmpCipherText.Length) {}
            ' Start Decrypt, Fill plainTextBuffer and return actual length..
            tmpMarshalStringLength = tmpCryptoStream.Read(plainTextBuffer, 0, plainTextBuffer.Length)

            ' Release Memory...
            tmpMemoryStream.Close()
            tmpCryptoStream.Close()

            tmpDecryptedString = tmpTextEncoding.GetString(plainTextBuffer, 0, tmpMarshalStringLength)

            Return tmpDecryptedString
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        Finally
            TmpInitialVector = Nothing
            TmpSaltValue = Nothing
            TmpCipherText = Nothing

            TmpPassPhrase = Nothing
            TmpPlainText = Nothing
            If tmpCryptoStream IsNot Nothing Then
                Try
                    tmpCryptoStream.Dispose()
                Catch cex As CryptographicException
                End Try
            End If
            If tmpDecoder IsNot Nothing Then
                tmpDecoder.Dispose()
            End If
            If tmpRijndael IsNot Nothing Then
                tmpRijndael.Clear()
            End If
            tmpRijndael = Nothing
            tmpDecoder = Nothing
            tmpMemoryStream = Nothing
            tmpCryptoStream = Nothing

            plainTextBuffer = Nothing
            tmpMarshalStringLength = Nothing
            tmpDecryptedString = Nothing
        End Try
    End Function

    ''' <summary> Decrypt an integer. </summary>
    ''' <param name="integerToDecrypt"> The encrypted number. </param>
    ''' <returns> The decrypted string.</returns>
    Public Function Decrypt(integerToDecrypt As Integer) As Integer Implements IEncryption.Decrypt
        Try
            Return CInt(Me.Decrypt(integerToDecrypt.ToString))
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

    ''' <summary> Decrypt a boolean value. </summary>
    ''' <param name="BooleanToDecrypt"> The encrypted string.</param>
    ''' <returns> The decrypted value.</returns>
    Public Function Decrypt(booleanToDecrypt As Boolean) As Boolean Implements IEncryption.Decrypt
        Try
            Return CBool(Me.Decrypt(booleanToDecrypt.ToString))
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

    ''' <summary> Decrypt an encrypted string. </summary>
    ''' <param name="objectToDecrypt"> The encrypted string to decrypt.</param>
    ''' <returns> The decrypted string.</returns>
    Public Function Decrypt(objectToDecrypt As Object) As Object Implements IEncryption.Decrypt
        Try
            Return Decrypt(objectToDecrypt.ToString)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        End Try
    End Function

#End Region

End Class

End Namespace
