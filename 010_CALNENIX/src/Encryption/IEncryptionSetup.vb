Imports CALNENIX.Enumerations.Encryption

Namespace Encryption
    ''' <summary>
    ''' One set of encryption settings and the file they are saved to. ConfigurationToUse picks that
    ''' file, and an unset value is ServerConfiguration because that member is 0. Algorithm, KeySize
    ''' and Encoding use the enums from the imported Encryption namespace. These are separate types
    ''' from the enums of the same names in the Cryptography namespace that IEncryption uses, so a
    ''' value passed between the two needs a conversion. IsDirty has no setter here, so only the
    ''' implementation decides when it changes. The interface sets no range for PasswordIterations.
    ''' </summary>
    Public Interface IEncryptionSetup
        ''' <summary>
        ''' Used to identify the save location for the encyryption configuration file.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property ConfigurationToUse As CalnenixEncryptionFiles
        ''' <summary>
        '''  This is the Private Key to be used in the encyryption decryption process.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property PrivateKey As String

        ''' <summary>
        ''' This is the string value that aides in encrypting data.  It is used in conjunction with teh salt value.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property InitialVector As String

        ''' <summary>
        ''' Salt value is used in conjunction with the Initial Vector to also aide in encrypt data.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property SaltValue As String

        ''' <summary>
        ''' User definable passphrase to be used to aide in encrypting data.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property PasswordPhrase As String

        ''' <summary>
        ''' Identifies the number of iterations to be used in the aides used to encrypt data.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property PasswordIterations As Integer

        ''' <summary>
        ''' Defines the algorithm to be used in encrypting and decrypting data.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property Algorithm As EncyryptionAlgorithms

        ''' <summary>
        ''' Defines the key size to be used.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property KeySize As EncryptionKeySizes

        ''' <summary>
        ''' Encoding to be used in encrypting data.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property Encoding As EncryptionEncoding

        ''' <summary>
        ''' Flags if any of the properties have been updated and not yet saved.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ReadOnly Property IsDirty As Boolean

        ''' <summary>
        ''' Saves the configuration settings to the configuration file.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Save() As Boolean

        ''' <summary>
        ''' Generates random values to be used in the configuration file.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function GenerateRandomValue() As String

        ''' <summary>
        ''' Ensures that all the data required to read or save the configuration file is available.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function Validate() As Boolean

    End Interface

End Namespace
