Imports CALNENIX.Enumerations.Cryptography

Namespace Encryption
    ''' <summary>
    ''' Overloads are chosen at compile time from the declared type of the argument. A variable
    ''' declared As Object binds to the Object overload even when it holds a String or an Integer,
    ''' and a literal such as 5 binds to the Integer overload. The Algorithm parameter is the
    ''' Cryptography enum, which offers SHA1 and MD5. That is a separate type from the SHA1-only
    ''' enum used by IEncryptionSetup. EncryptionInstalled is read-only; callers read it to learn
    ''' whether setup has been done before they encrypt or decrypt.
    ''' </summary>
    Public Interface IEncryption
        ''' <summary>
        ''' Encrypts a string.
        ''' </summary>
        ''' <param name="StringToEncrypt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Encrypt(ByVal StringToEncrypt As String) As String

        ''' <summary>
        ''' Encrypts a string using the specified algorithm.
        ''' </summary>
        ''' <param name="StringToEncrypt"></param>
        ''' <param name="Algorithm"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Encrypt(ByVal StringToEncrypt As String, ByVal Algorithm As EncyryptionAlgorithms) As String

        ''' <summary>
        ''' Encrypts an integer as a string.
        ''' </summary>
        ''' <param name="IntegerToEncrypt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Encrypt(ByVal IntegerToEncrypt As Integer) As String

        ''' <summary>
        ''' Encrypts a boolean as a string.
        ''' </summary>
        ''' <param name="BooleanToEncrypt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Encrypt(ByVal BooleanToEncrypt As Boolean) As String

        ''' <summary>
        ''' Encrypts an object as a string.
        ''' </summary>
        ''' <param name="ObjectToEncrypt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Encrypt(ByVal ObjectToEncrypt As Object) As String

        ''' <summary>
        ''' Decrypts a string.
        ''' </summary>
        ''' <param name="StringToDecrypt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Decrypt(ByVal StringToDecrypt As String) As String

        ''' <summary>
        ''' Decrypts a string using the specified algorithm.
        ''' </summary>
        ''' <param name="StringToDecrypt"></param>
        ''' <param name="Algorithm"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Decrypt(ByVal StringToDecrypt As String, ByVal Algorithm As EncyryptionAlgorithms) As String

        ''' <summary>
        ''' Decrypts a string into an integer.
        ''' </summary>
        ''' <param name="IntegerToDecrypt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Decrypt(ByVal IntegerToDecrypt As Integer) As Integer

        ''' <summary>
        ''' Decrypts a string into a boolean.
        ''' </summary>
        ''' <param name="BooleanToDecrypt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Decrypt(ByVal BooleanToDecrypt As Boolean) As Boolean

        ''' <summary>
        ''' Decrypts a string into an object.
        ''' </summary>
        ''' <param name="ObjectToDecrypt"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Decrypt(ByVal ObjectToDecrypt As Object) As Object

        ''' <summary>
        ''' Flags if the encryption has been setup.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ReadOnly Property EncryptionInstalled As Boolean

    End Interface

End Namespace
