' Chooses and wraps an encryption implementation based on configuration, and stores key material
' in a small encrypted file. EncryptionReflection reads the "EncryptionMethod" setting once, in
' its constructor, and creates a SimpleEncryption or ComplexEncryption object, or loads a
' configured class by reflection. It then forwards every IEncryption call to that inner object,
' and forwards IEncryptionSetup members only when the same object also implements
' IEncryptionSetup. SimpleEncryptionSetup keeps four secrets in one DataTable row, saved as XML
' beside the application. Each cell is encrypted and decrypted through the nested
' RALTENORSymmetric helper, which wraps a .NET SymmetricAlgorithm with UTF8 and Base64 conversion.
Imports CALNENIX.Enumerations.Encryption
Imports CALNENIX.Enumerations
Imports CALNENIX.Enumerations.Configuration

Namespace Encryption

    ''' <summary>
    ''' Facade over one inner IEncryption object that is fixed at construction; callers see both
    ''' interfaces no matter which implementation was picked.
    ''' </summary>
    Public Class EncryptionReflection
        Implements IEncryption
        Implements IEncryptionSetup
        Implements IDisposable

#Region "Private Class Members"
        'a variable to hold our encryption setup object
        Private _Encryption As IEncryption
        ''' <summary>
        ''' Refers to the same object as _Encryption, cast to IEncryptionSetup; it stays Nothing
        ''' unless the type test in the constructor succeeds.
        ''' </summary>
        Private _EncryptionSetup As IEncryptionSetup
        ''' <summary>
        ''' True whenever the inner object implements IEncryptionSetup, whichever branch created it;
        ''' every setup member checks this before it touches _EncryptionSetup.
        ''' </summary>
        Private _BoolComplex As Boolean = False
        ''' <summary>
        ''' In the reflection branch this holds the configured assembly path used in error messages;
        ''' the ConfigurationToUse setter later overwrites it with a key file name.
        ''' </summary>
        Private _FileName As String
        Private _ClassName As String
        ''' <summary>
        ''' Gate for all forwarding members; when it is False they return defaults or sentinels
        ''' instead of calling the inner object.
        ''' </summary>
        Private _EncryptionInstalled As Boolean = False
#End Region

#Region "Private Constants"
        'This value should be modified if the configuration section is
        'modified.
        Private Const C_SECTIONNAME As String = "EncryptionLibrary"
        'This constant string value contains the key name for the 
        'encryption assembly file in the configuration file.
        Private Const C_ASSEMBLY_KEYNAME As String = "EncryptionAssembly"

        'This constant string value contains the key name for the 
        'encryption class name in the configuration file.
        Private Const C_CLASS_KEYNAME As String = "EncryptionClassName"

        'This constant string value contains the key name for the encryption class to use
        'It represents whether or not the selection is complex or simple encryption
        Private Const C_METHOD_NAME As String = "EncryptionMethod"

        'These constant string values contain the names of the key data set, table and files.

        Private Const C_DATASETNAME As String = "CalnenixKeys"
        Private Const C_TABLENAME As String = "Keys"
        ''' <summary>
        ''' Key file names, one for each CalnenixEncryptionFiles value; the ConfigurationToUse
        ''' setter copies the matching one into _FileName.
        ''' </summary>
        Private Const C_ServerConfigurationFileName As String = "Keys.Calnenix.Server"
        Private Const C_UserConfigurationFileName As String = "Keys.Calnenix.User"
        Private Const C_CalnenixLevel1FileName As String = "Keys.Calnenix.Level1"
        Private Const C_CalnenixLevel2FileName As String = "Keys.Calnenix.Level2"

#End Region


#Region "Construction/Destruction"

        ''' <summary>
        ''' Picks the implementation, then sets the installed and complex flags. Any failure throws,
        ''' so an instance is only returned once _EncryptionInstalled has been set to True at the
        ''' end.
        ''' </summary>
        Public Sub New()

            MyBase.New()

            ' The value is compared after ToUpper, so "complex", "Complex" and "COMPLEX" all take
            ' the same branch.
            Dim strType As String = CALNENIX.Configuration.Settings.GetValue(C_SECTIONNAME, C_METHOD_NAME, SettingsPropertyTypeEnum.String)
            Dim sb As Text.StringBuilder
            'Ok now we have the type of encryption we need to set up the encrption class object.
            Select Case strType.ToUpper()
                ' An empty setting falls back to SimpleEncryption, so a missing "EncryptionMethod"
                ' entry still yields a working object.
                Case "", "SIMPLE"
                    _Encryption = New SimpleEncryption()
                Case "COMPLEX"
                    _Encryption = New ComplexEncryption()
                ' Any other text, for example "External", selects reflection loading; the text
                ' itself is not used beyond choosing this branch.
                Case Else
                    'This mean we are using encryption from another library
                    _FileName = CALNENIX.Configuration.Settings.GetValue(C_SECTIONNAME, C_ASSEMBLY_KEYNAME, SettingsPropertyTypeEnum.String)
                    _ClassName = CALNENIX.Configuration.Settings.GetValue(C_SECTIONNAME, C_CLASS_KEYNAME, SettingsPropertyTypeEnum.String)
                    'Check to see if the fields populated correctly
                    If _FileName = "" Or _FileName = String.Empty Then
                        ' The assembly key is checked before the class key, so when both are
                        ' missing the message names only C_ASSEMBLY_KEYNAME.
                        _EncryptionInstalled = False
                        sb = New Text.StringBuilder()
                        With sb
                            .Append(C_SECTIONNAME)
                            .Append(" configuration information Not Found in configuration file.")
                            .Append(" Missing Attribute ")
                            .Append(C_ASSEMBLY_KEYNAME)
                        End With
                        ' Throwing here stops construction before any reflection is attempted.
                        Throw New ArgumentException(sb.ToString())
                    End If
                    If _ClassName = "" Or _ClassName = String.Empty Then
                        _EncryptionInstalled = False
                        sb = New Text.StringBuilder()
                        With sb
                            .Append(C_SECTIONNAME)
                            .Append(" configuration information Not Found in configuration file. ")
                            .Append(C_CLASS_KEYNAME)
                        End With
                        Throw New ArgumentException(sb.ToString())
                    End If
                    'If we are here then we should have valid strings
                    'Now to create _Encryption
                    Try
                        ' Activator.CreateInstance needs a public parameterless constructor on the
                        ' loaded type. A missing constructor, a load failure, or an
                        ' InvalidCastException from CType when the type does not implement
                        ' IEncryption all land in the Catch below.
                        Dim tempObj As Object = Activator.CreateInstance(CALNENIX.Common.Utilities.LoadAssembly(_FileName, _ClassName))
                        _Encryption = CType(tempObj, IEncryption)

                    Catch ex As Exception
                        ' Wraps the original exception as InnerException and adds the class and
                        ' assembly names, so the configuration entry that caused the failure can
                        ' be traced.
                        Throw New Reflection.TargetException("Unable to instantiate encryption interface " & _ClassName & " in assembly " & _FileName, ex)
                    End Try

            End Select

            Try  'Is EncryptionInstalled
                ' Final guard for the branches above; a Nothing result is reported with the same
                ' TargetException text as a failed reflection load.
                If _Encryption IsNot Nothing Then
                    _EncryptionInstalled = True
                    ' This type test alone decides whether setup members work. A SimpleEncryption
                    ' or external class that implements IEncryptionSetup is treated the same way
                    ' as ComplexEncryption.
                    If TypeOf _Encryption Is IEncryptionSetup Then
                        _BoolComplex = True
                        _EncryptionSetup = CType(_Encryption, IEncryptionSetup)
                    End If
                Else
                    _EncryptionInstalled = False
                    Throw New Reflection.TargetException("Unable to instantiate encryption interface " & _ClassName & " in assembly " & _FileName)
                End If

            Catch ex As Exception
                ' Clears the flag and rethrows, so construction fails with the same exception.
                _EncryptionInstalled = False
                Throw ex
            End Try

        End Sub


#End Region

#Region "Properties"

        ''' <summary>
        ''' Returns a boolean value indicating whether or not encryption is installed or not.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' This property will always return true or false based on whether encryption was properly 
        ''' installed.
        ''' </remarks>
        Public ReadOnly Property EncryptionInstalled() As Boolean Implements IEncryption.EncryptionInstalled
            Get
                Return _EncryptionInstalled
            End Get
        End Property

#End Region


#Region "Methods"


        ''' <summary>
        ''' The Decrypt overloads forward to the inner object. When not installed, Return Nothing
        ''' yields the default of the return type: False for Boolean, 0 for Integer, and Nothing for
        ''' String and Object.
        ''' </summary>
        Public Function Decrypt(ByVal BooleanToDecrypt As Boolean) As Boolean Implements IEncryption.Decrypt
            If _EncryptionInstalled Then
                Return _Encryption.Decrypt(BooleanToDecrypt)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Integer round trip, for example Decrypt(x) where x came from the inner object; the
        ''' uninstalled default is 0.
        ''' </summary>
        Public Function Decrypt(ByVal IntegerToDecrypt As Integer) As Integer Implements IEncryption.Decrypt
            If _EncryptionInstalled Then
                Return _Encryption.Decrypt(IntegerToDecrypt)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Forwards the string unchanged to the inner implementation, which decides how to handle
        ''' empty or Nothing input.
        ''' </summary>
        Public Function Decrypt(ByVal StringToDecrypt As String) As String Implements IEncryption.Decrypt
            If _EncryptionInstalled Then
                Return _Encryption.Decrypt(StringToDecrypt)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Object overload; VB overload resolution picks it only for arguments not matched by the
        ''' Boolean, Integer or String forms.
        ''' </summary>
        Public Function Decrypt(ByVal ObjectToDecrypt As Object) As Object Implements IEncryption.Decrypt
            If _EncryptionInstalled Then
                Return _Encryption.Decrypt(ObjectToDecrypt)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Lets the caller name an algorithm per call instead of relying on the Algorithm property
        ''' of the setup interface.
        ''' </summary>
        Public Function Decrypt(ByVal StringToDecrypt As String, ByVal Algorithm As Enumerations.Cryptography.EncyryptionAlgorithms) As String Implements IEncryption.Decrypt
            If _EncryptionInstalled Then
                Return _Encryption.Decrypt(StringToDecrypt, Algorithm)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Every Encrypt overload returns a String whatever the input type, so a Boolean or Integer
        ''' is stored as ciphertext text and read back through the matching typed Decrypt.
        ''' </summary>
        Public Function Encrypt(ByVal BooleanToEncrypt As Boolean) As String Implements IEncryption.Encrypt
            If _EncryptionInstalled Then
                Return _Encryption.Encrypt(BooleanToEncrypt)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' The uninstalled result is Nothing, not an empty string.
        ''' </summary>
        Public Function Encrypt(ByVal IntegerToEncrypt As Integer) As String Implements IEncryption.Encrypt
            If _EncryptionInstalled Then
                Return _Encryption.Encrypt(IntegerToEncrypt)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Delegates directly; no length or content checks happen at this layer.
        ''' </summary>
        Public Function Encrypt(ByVal StringToEncrypt As String) As String Implements IEncryption.Encrypt
            If _EncryptionInstalled Then
                Return _Encryption.Encrypt(StringToEncrypt)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Object input is passed through as is; its conversion to ciphertext happens in the inner
        ''' object.
        ''' </summary>
        Public Function Encrypt(ByVal ObjectToEncrypt As Object) As String Implements IEncryption.Encrypt
            If _EncryptionInstalled Then
                Return _Encryption.Encrypt(ObjectToEncrypt)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' The Algorithm argument only reaches the inner object; it does not change the Algorithm
        ''' property.
        ''' </summary>
        Public Function Encrypt(ByVal StringToEncrypt As String, ByVal Algorithm As Enumerations.Cryptography.EncyryptionAlgorithms) As String Implements IEncryption.Encrypt
            If _EncryptionInstalled Then
                Return _Encryption.Encrypt(StringToEncrypt, Algorithm)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Releases only the _Encryption reference. _EncryptionSetup still points at the same
        ''' object, and the installed flag keeps its value.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            _Encryption = Nothing
        End Sub

#End Region


#Region "IEncryptionSetup implementation"

        ''' <summary>
        ''' Returns the algorithm to use for complex encryption
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' If _BoolComplex is false, this property throws a NotSupportedException.  It is only
        ''' used if you are using complex encryption in the CALNENIX library.
        ''' </remarks>
        Public Property Algorithm() As CALNENIX.Enumerations.Encryption.EncyryptionAlgorithms Implements IEncryptionSetup.Algorithm
            Get
                ' Shared pattern for every setup getter: not installed returns a sentinel,
                ' installed without setup support throws NotSupportedException, and otherwise the
                ' call is forwarded.
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        Return _EncryptionSetup.Algorithm
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                Else
                    ' -1 is cast into the enum as a "no value" marker. Callers comparing against
                    ' named members will not match it.
                    Return CType(-1, CALNENIX.Enumerations.Encryption.EncyryptionAlgorithms)
                End If
            End Get
            Set(ByVal value As CALNENIX.Enumerations.Encryption.EncyryptionAlgorithms)
                ' Setters do nothing when not installed, rather than throwing, so assignments are
                ' silently dropped in that state.
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        _EncryptionSetup.Algorithm = value
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Returns the key configuration used by the complex encryption object.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' Throws a NotSupportedException if _BoolComplex is false.  It is only
        ''' used if you are using complex encryption and prevents you from
        ''' having to write a seperate interface for each set of Keys to use.
        ''' </remarks>
        Public Property ConfigurationToUse() As CALNENIX.Enumerations.Encryption.CalnenixEncryptionFiles Implements IEncryptionSetup.ConfigurationToUse
            Get
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        Return _EncryptionSetup.ConfigurationToUse
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                Else
                    ' Same -1 sentinel as Algorithm, used when nothing is installed.
                    Return CType(-1, CALNENIX.Enumerations.Encryption.CalnenixEncryptionFiles)
                End If
            End Get
            Set(ByVal value As CALNENIX.Enumerations.Encryption.CalnenixEncryptionFiles)
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        ' The inner object is updated first, then the chosen file name is recorded
                        ' locally. A value outside the four listed cases leaves _FileName as it
                        ' was.
                        _EncryptionSetup.ConfigurationToUse = value
                        Select Case value
                            Case CalnenixEncryptionFiles.ServerConfiguration
                                _FileName = C_ServerConfigurationFileName
                            Case CalnenixEncryptionFiles.UserConfiguration
                                _FileName = C_UserConfigurationFileName
                            Case CalnenixEncryptionFiles.SensitiveCalnenixDataLevel1
                                _FileName = C_CalnenixLevel1FileName
                            Case CalnenixEncryptionFiles.SensitiveCalnenixDataLevel2
                                _FileName = C_CalnenixLevel2FileName
                        End Select
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Gets or sets the type of encoding to use
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' Encoding is used only in complex Encryption.  It throws a
        ''' NotSupportedException if _BoolComplex is false.
        ''' </remarks>
        Property Encoding() As CALNENIX.Enumerations.Encryption.EncryptionEncoding Implements IEncryptionSetup.Encoding
            Get
                ' Remains the enum's zero value if the inner object reports a code outside 0 to 3,
                ' because the Case Else branch assigns nothing.
                Dim retValue As CALNENIX.Enumerations.Encryption.EncryptionEncoding
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        ' The inner Encoding is compared as a numeric code. For example, 2 maps to
                        ' ENCODING_UTF8 and 3 to ENCODING_UNICODE; CInt("0") is simply 0.
                        Select Case _EncryptionSetup.Encoding
                            Case CInt("0")
                                retValue = EncryptionEncoding.ENCODING_ASCII
                            Case CInt("1")
                                retValue = EncryptionEncoding.ENCODING_UTF7
                            Case CInt("2")
                                retValue = EncryptionEncoding.ENCODING_UTF8
                            Case CInt("3")
                                retValue = EncryptionEncoding.ENCODING_UNICODE
                            Case Else
                                'No default appropriate.
                        End Select
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                Else
                    ' Uses the same -1 sentinel convention as the other enum properties.
                    retValue = CType(-1, CALNENIX.Enumerations.Encryption.EncryptionEncoding)
                End If
                Return retValue
            End Get
            Set(ByVal value As CALNENIX.Enumerations.Encryption.EncryptionEncoding)
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        ' The reverse mapping of the getter, so a set followed by a get returns
                        ' the same member, for example ENCODING_UTF7 is stored as 1 and read back
                        ' as ENCODING_UTF7.
                        Select Case value
                            Case EncryptionEncoding.ENCODING_ASCII
                                _EncryptionSetup.Encoding = CInt("0")
                            Case EncryptionEncoding.ENCODING_UTF7
                                _EncryptionSetup.Encoding = CInt("1")
                            Case EncryptionEncoding.ENCODING_UTF8
                                _EncryptionSetup.Encoding = CInt("2")
                            Case EncryptionEncoding.ENCODING_UNICODE
                                _EncryptionSetup.Encoding = CInt("3")
                            Case Else
                                ' Any enum value outside the four named members is rejected here,
                                ' before the inner object is touched.
                                Throw New ArgumentOutOfRangeException("Encoding", value, "Unknown Encoding Type.")
                        End Select
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Gets or sets the encryption Initial Vector for Complex Encryption.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' Used in Complex Encryption
        ''' When reading, it throws a NotSupportedException if _BoolComplex is false;
        ''' </remarks>
        Property InitialVector() As String Implements IEncryptionSetup.InitialVector
            Get
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        Return _EncryptionSetup.InitialVector
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                Else
                    ' String properties use String.Empty, rather than -1, as their not-installed
                    ' result.
                    Return String.Empty
                End If
            End Get
            Set(ByVal Value As String)
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        _EncryptionSetup.InitialVector = Value
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns the dirty status of the data file.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' Throws a NotSupportedException if _BoolComplex is false.  It is only
        ''' used if you are using complex encryption.
        ''' </remarks>
        ReadOnly Property IsDirty() As Boolean Implements IEncryptionSetup.IsDirty
            Get
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        Return _EncryptionSetup.IsDirty
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                Else
                    ' Return Nothing on a Boolean property gives False, so an uninstalled wrapper
                    ' reports nothing to save.
                    Return Nothing
                End If
            End Get
        End Property
        ''' <summary>
        ''' Returns the Key Size value in bits 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' Gets or sets the Key Size value in bits
        ''' It is used in Complex Encryption and throws a
        ''' NotSupportedException if _BoolComplex is false.
        ''' </remarks>
        Property KeySize() As CALNENIX.Enumerations.Encryption.EncryptionKeySizes Implements IEncryptionSetup.KeySize
            Get
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        Return _EncryptionSetup.KeySize
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                Else
                    ' Sentinel -1 again; it is not a real key size in bits.
                    Return CType(-1, CALNENIX.Enumerations.Encryption.EncryptionKeySizes)
                End If
            End Get
            Set(ByVal value As CALNENIX.Enumerations.Encryption.EncryptionKeySizes)
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        _EncryptionSetup.KeySize = value
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Returns the number of iterations for the password
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' Gets or sets the number of iterations for the password (Complex Encryption)
        ''' Throws a NotSupportedException if _BoolComplex is false.
        ''' </remarks>
        Property PasswordIterations() As Integer Implements IEncryptionSetup.PasswordIterations
            Get
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        Return _EncryptionSetup.PasswordIterations
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                Else
                    ' The not-installed result is 0 iterations.
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer)
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        _EncryptionSetup.PasswordIterations = value
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Returns the password for the encryption data file.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' Throws a NotSupportedException if _BoolComplex is false.  It is only
        ''' used if you are using complex encryption.
        ''' </remarks>
        Property PasswordPhrase() As String Implements IEncryptionSetup.PasswordPhrase
            Get
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        Return _EncryptionSetup.PasswordPhrase
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                Else
                    ' An empty pass phrase signals the not-installed state, just as for the other
                    ' string members.
                    Return String.Empty
                End If
            End Get
            Set(ByVal Value As String)
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        _EncryptionSetup.PasswordPhrase = Value
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Returns the private key for asymetric encryption.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' Throws a NotSupportedException if _BoolComplex is false.  It is only
        ''' used if you are using complex encryption.
        ''' </remarks>
        Property PrivateKey() As String Implements IEncryptionSetup.PrivateKey
            Get
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        Return _EncryptionSetup.PrivateKey
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                Else
                    ' Same String.Empty convention as PasswordPhrase.
                    Return String.Empty
                End If
            End Get
            Set(ByVal Value As String)
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        _EncryptionSetup.PrivateKey = Value
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' Returns the value for data hashing
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>
        ''' Throws a NotSupportedException if _BoolComplex is false.  It is only
        ''' used if you are using complex encryption.
        ''' </remarks>
        Property SaltValue() As String Implements IEncryptionSetup.SaltValue
            Get
                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        Return _EncryptionSetup.SaltValue
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                Else
                    ' Returns an empty salt when nothing is installed.
                    Return String.Empty
                End If
            End Get
            Set(ByVal Value As String)

                If _EncryptionInstalled Then
                    If _BoolComplex Then
                        _EncryptionSetup.SaltValue = Value
                    Else
                        Throw New NotSupportedException("Property is only used in Complex Encryption.")
                    End If
                End If
            End Set
        End Property


        ''' <summary>
        ''' Checks only the installed flag before using _EncryptionSetup; the uninstalled result is
        ''' False.
        ''' </summary>
        Public Function Validate() As Boolean Implements IEncryptionSetup.Validate
            If _EncryptionInstalled Then
                Return _EncryptionSetup.Validate
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' This function generates a random key
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GenerateRandomValue() As String Implements IEncryptionSetup.GenerateRandomValue
            If _EncryptionInstalled Then
                ' The returned string comes entirely from the inner setup object.
                Return _EncryptionSetup.GenerateRandomValue()
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Returns the inner Save result when installed; otherwise the function ends without
        ''' Return, so VB gives False.
        ''' </summary>
        Public Function Save() As Boolean Implements IEncryptionSetup.Save
            If _EncryptionInstalled Then
                Return _EncryptionSetup.Save()
            End If

        End Function

#End Region

    End Class


    ''' <summary>
    ''' Keeps four secrets in an XML file, each cell encrypted with RALTENORSymmetric; every
    ''' property reads or writes row 0 of _DT.
    ''' </summary>
    <Serializable()> _
    Public Class SimpleEncryptionSetup


        ''' <summary>
        ''' Resolved against AppDomain.CurrentDomain.BaseDirectory in _FullFileName, so the file
        ''' sits beside the running application, not in the current directory.
        ''' </summary>
        Private Const C_FileName As String = "Encryption.dat"
        ''' <summary>
        ''' A single TripleDES helper encrypts every stored cell; its key and IV are fixed in
        ''' SetEncryptor, so data written by one instance decrypts in another.
        ''' </summary>
        Private _PS As New RALTENORSymmetric(RALTENORSymmetric.RALTENOREncryptionType.TripleDES)
        ''' <summary>
        ''' Holds exactly one row, created either by CreateSchema or by ReadXml in Load.
        ''' </summary>
        Private _DT As New DataTable("EncryptionSetup")
        Private _FullFileName As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, C_FileName)

        ''' <summary>
        ''' Load must run before any property is used, because the getters and setters index Rows(0)
        ''' directly.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Load()
        End Sub

        Public Property EncryptionKey() As String
            Get
                ' The cell holds Base64 ciphertext; decrypting it returns the plain key. On a
                ' fresh table this is the text used as the default in CreateSchema.
                Return _PS.Decrypt(_DT.Rows(0).Item("EncryptionKey"))
            End Get
            Set(ByVal Value As String)
                ' Accepts lengths 1 through 128, for example 128 characters pass, while 129, an
                ' empty string or Nothing throw ArgumentException.
                If Value IsNot Nothing AndAlso (Value.Length > 0 AndAlso Value.Length < 129) Then
                    _DT.Rows(0).Item("EncryptionKey") = _PS.Encrypt(Value)
                Else
                    Throw New System.ArgumentException("Encryption Key Value must be between 1 and 128 bytes long.")
                End If
            End Set
        End Property

        Public Property InitialVector() As String
            Get
                Return _PS.Decrypt(_DT.Rows(0).Item("InitialVector"))
            End Get
            Set(ByVal Value As String)
                ' Accepts lengths 1 through 16, for example 16 passes and 17 throws; the cell then
                ' holds that value's ciphertext.
                If Value IsNot Nothing AndAlso (Value.Length > 0 AndAlso Value.Length < 17) Then
                    _DT.Rows(0).Item("InitialVector") = _PS.Encrypt(Value)
                Else
                    Throw New System.ArgumentException("Initial Vector must be exactly 16 bytes long.")
                End If
            End Set
        End Property

        Public Property Salt() As String
            Get
                Return _PS.Decrypt(_DT.Rows(0).Item("Salt"))
            End Get
            Set(ByVal Value As String)
                ' Same 1-to-128 length window as EncryptionKey; the salt is stored encrypted like
                ' the other cells.
                If Value IsNot Nothing AndAlso (Value.Length > 0 AndAlso Value.Length < 129) Then
                    _DT.Rows(0).Item("Salt") = _PS.Encrypt(Value)
                Else
                    Throw New System.ArgumentException("Salt Value must be between 1 and 128 bytes long.")
                End If
            End Set
        End Property


        Public Property PassPhrase() As String
            Get
                Return _PS.Decrypt(_DT.Rows(0).Item("PassPhrase"))
            End Get
            Set(ByVal Value As String)
                ' Same bounds as the key and salt; nothing reaches the file until Save is called.
                If Value IsNot Nothing AndAlso (Value.Length > 0 AndAlso Value.Length < 129) Then
                    _DT.Rows(0).Item("PassPhrase") = _PS.Encrypt(Value)
                Else
                    Throw New System.ArgumentException("Pass Phrase Value must be between 1 and 128 bytes long.")
                End If
            End Set
        End Property


        Public Function Load() As Boolean
            Try
                ' An existing file is read with its embedded schema, which Save writes. Otherwise
                ' the schema and default row are built only in memory; no file exists until Save
                ' runs.
                If IO.File.Exists(_FullFileName) Then
                    _DT.ReadXml(_FullFileName)
                Else
                    CreateSchema()
                End If
                Return True
            Catch ex As Exception
                ' Errors are shown in a message box and the function falls through without Return,
                ' so it gives False and the table may be left without row 0.
                MsgBox(ex.ToString)
            End Try

        End Function

        Public Function Save() As Boolean
            ' AcceptChanges marks the row unchanged before writing; WriteSchema embeds the column
            ' definitions so the ReadXml call in Load can rebuild them.
            _DT.AcceptChanges()
            _DT.WriteXml(_FullFileName, Data.XmlWriteMode.WriteSchema, False)
            Return True
        End Function

        ''' <summary>
        ''' Builds four non-null, unique string columns, each defaulting to an encrypted marker
        ''' text, then adds the single row that takes those defaults.
        ''' </summary>
        Public Sub CreateSchema()
            Try
                'Large capacity to allow for the probability of the encrusted string representation
                'of the key value.  The length of the string represntation should be about 500 character
                'so 1024 characters capacity should be a slight overkill but will ensure enough capacity
                'for any hiccups which could occur in the restore operation....
                'Basically DataSet capacity is far cheaper than irrevert corruption of the encrypted 
                'encryption keys........
                Dim Column As New DataColumn("EncryptionKey")
                Column.AllowDBNull = False
                Column.Caption = "Encryption Key"
                Column.DataType = GetType(String)
                Column.MaxLength = 1024
                ' With one row, uniqueness never conflicts; it would reject a second row repeating
                ' the same ciphertext.
                Column.Unique = True
                ' The default is encrypted when the schema is built, so even an unsaved, untouched
                ' row holds valid Base64 ciphertext that the getters can decrypt.
                Column.DefaultValue = _PS.Encrypt("<encryption-key>")
                _DT.Columns.Add(Column)

                Column = New DataColumn("InitialVector")
                Column.AllowDBNull = False
                Column.Caption = "Initial Vector"
                Column.DataType = GetType(String)
                Column.MaxLength = 1024
                Column.Unique = True
                Column.DefaultValue = _PS.Encrypt("<initial-vector>")
                _DT.Columns.Add(Column)

                Column = New DataColumn("Salt")
                Column.AllowDBNull = False
                Column.Caption = "Salt"
                Column.DataType = GetType(String)
                Column.MaxLength = 1024
                Column.Unique = True
                Column.DefaultValue = _PS.Encrypt("<salt-value>")
                _DT.Columns.Add(Column)

                Column = New DataColumn("PassPhrase")
                Column.AllowDBNull = False
                Column.Caption = "Pass Phrase"
                Column.DataType = GetType(String)
                Column.MaxLength = 1024
                Column.Unique = True
                Column.DefaultValue = _PS.Encrypt("<pass-phrase>")
                _DT.Columns.Add(Column)

                ' NewRow fills every column from its DefaultValue, so all four getters work
                ' immediately after CreateSchema.
                _DT.Rows.Add(_DT.NewRow)


            Catch ex As Exception
                MsgBox(ex.ToString())

            End Try

        End Sub

        ''' <summary>
        ''' Wraps a SymmetricAlgorithm. It keeps the last plaintext and ciphertext in fields, which
        ''' the parameterless Encrypt and Decrypt read and then overwrite.
        ''' </summary>
        <Serializable()> _
        Protected Class RALTENORSymmetric

            ''' <summary>
            ''' Byte-backed enum; SetEncryptor maps each member to one provider class.
            ''' </summary>
            Public Enum RALTENOREncryptionType As Byte
                DES = 0
                RC2 = 1
                Rijndael = 2
                TripleDES = 3
            End Enum

            Private _EncryptionType As RALTENOREncryptionType
            ''' <summary>
            ''' The input to Encrypt() and the output of Decrypt(); overloads set it before
            ''' delegating.
            ''' </summary>
            Private _OriginalString As String
            ''' <summary>
            ''' The output of Encrypt() and the input to Decrypt(); stored as Base64 text.
            ''' </summary>
            Private _EncryptedString As String

            ''' <summary>
            ''' The provider instance replaced by SetEncryptor; Key, IV and both transforms read
            ''' from it.
            ''' </summary>
            Private _CSP As System.Security.Cryptography.SymmetricAlgorithm

            Public Property EncryptionType() As RALTENOREncryptionType
                Get
                    Return _EncryptionType
                End Get
                Set(ByVal Value As RALTENOREncryptionType)
                    ' Only a real change clears both cached strings and rebuilds the provider;
                    ' assigning the current value is a no-op, so the existing key and IV stay as
                    ' they are.
                    If _EncryptionType <> Value Then
                        _EncryptionType = Value
                        _OriginalString = String.Empty
                        _EncryptedString = String.Empty
                        Me.SetEncryptor()
                    End If
                End Set
            End Property

            Public Property CryptoProvider() As System.Security.Cryptography.SymmetricAlgorithm
                Get
                    Return _CSP

                End Get
                Set(ByVal Value As System.Security.Cryptography.SymmetricAlgorithm)
                    ' Replaces the provider directly without calling SetEncryptor, so the new
                    ' instance keeps whatever key and IV it already has.
                    _CSP = Value

                End Set
            End Property

            Public Property OriginalString() As String
                Get
                    Return _OriginalString
                End Get
                Set(ByVal Value As String)
                    _OriginalString = Value

                End Set
            End Property

            Public Property EncryptedString() As String
                Get
                    Return _EncryptedString
                End Get
                Set(ByVal Value As String)
                    _EncryptedString = Value

                End Set
            End Property

            Public Property Key() As Byte()
                Get
                    Return _CSP.Key
                End Get
                Set(ByVal Value As Byte())
                    _CSP.Key = Value

                End Set
            End Property

            Public Property KeyString() As String
                Get
                    ' Base64 text of the raw key bytes; the setter expects the same Base64 form
                    ' and throws FormatException otherwise.
                    Return Convert.ToBase64String(_CSP.Key)
                End Get
                Set(ByVal Value As String)
                    _CSP.Key = Convert.FromBase64String(Value)

                End Set
            End Property

            Public Property IV() As Byte()
                Get
                    Return _CSP.IV
                End Get
                Set(ByVal Value As Byte())
                    _CSP.IV = Value

                End Set
            End Property

            Public Property IVString() As String
                Get
                    ' Same Base64 convention as KeyString, applied to the IV.
                    Return Convert.ToBase64String(_CSP.IV)
                End Get
                Set(ByVal Value As String)
                    _CSP.IV = Convert.FromBase64String(Value)

                End Set
            End Property

            ''' <summary>
            ''' Defaults to TripleDES, which matches what SimpleEncryptionSetup passes explicitly.
            ''' </summary>
            Public Sub New()
                MyBase.New()

                _EncryptionType = RALTENOREncryptionType.TripleDES
                SetEncryptor()

            End Sub

            Public Sub New(ByVal EncryptionType As RALTENOREncryptionType)
                MyBase.New()

                _EncryptionType = EncryptionType
                SetEncryptor()

            End Sub

            ''' <summary>
            ''' Stores the plaintext so that a later parameterless Encrypt() call can use it.
            ''' </summary>
            Public Sub New(ByVal EncryptionType As RALTENOREncryptionType, ByVal OriginalString As String)
                MyBase.New()

                _EncryptionType = EncryptionType
                _OriginalString = OriginalString
                SetEncryptor()

            End Sub

            Public Function Encrypt() As String
                Dim InputBuffer As Byte()
                Dim Encrypted As System.Security.Cryptography.CryptoStream

                ' The transform is built from the provider's current Key and IV, so any change
                ' made through Key or IV before this call takes effect.
                Dim Encryptor As System.Security.Cryptography.ICryptoTransform = _CSP.CreateEncryptor(_CSP.Key, _CSP.IV)

                ' UTF8 encoding means non-ASCII text round-trips only because Decrypt decodes with
                ' UTF8 too.
                InputBuffer = System.Text.Encoding.UTF8.GetBytes(_OriginalString)

                Dim Target As New System.IO.MemoryStream()

                Encrypted = New System.Security.Cryptography.CryptoStream(Target, Encryptor, System.Security.Cryptography.CryptoStreamMode.Write)

                Encrypted.Write(InputBuffer, 0, InputBuffer.Length)

                ' FlushFinalBlock writes the padded final block; without it the last partial block
                ' would be missing from Target.
                Encrypted.FlushFinalBlock()

                ' Closing also closes Target, but MemoryStream.ToArray still returns the bytes
                ' after close.
                Encrypted.Close()

                ' For example, 5 plaintext bytes pad to one 8-byte TripleDES block, which becomes
                ' 12 Base64 characters.
                _EncryptedString = Convert.ToBase64String(Target.ToArray())

                Return _EncryptedString

            End Function

            Public Function Encrypt(ByVal OriginalString As String) As String
                _OriginalString = OriginalString

                Return Encrypt()

            End Function

            ''' <summary>
            ''' Assigns the _EncryptionType field rather than the EncryptionType property, so
            ''' SetEncryptor does not run and the existing _CSP is used.
            ''' </summary>
            Public Function Encrypt(ByVal OriginalString As String, ByVal EncryptionType As RALTENOREncryptionType) As String
                _OriginalString = OriginalString
                _EncryptionType = EncryptionType

                Return Encrypt()

            End Function

            Public Function Decrypt() As String
                Dim InputBuffer As Byte()
                Dim Decrypted As System.Security.Cryptography.CryptoStream

                ' The decryptor reuses the same Key and IV that produced the ciphertext; any
                ' mismatch surfaces as a CryptographicException at FlushFinalBlock.
                Dim Decryptor As System.Security.Cryptography.ICryptoTransform = _CSP.CreateDecryptor(_CSP.Key, _CSP.IV)

                ' Input that is not valid Base64 throws FormatException here, before any
                ' decryption happens.
                InputBuffer = Convert.FromBase64String(_EncryptedString)

                Dim Target As New System.IO.MemoryStream()

                Decrypted = New System.Security.Cryptography.CryptoStream(Target, Decryptor, System.Security.Cryptography.CryptoStreamMode.Write)

                Decrypted.Write(InputBuffer, 0, InputBuffer.Length)

                Decrypted.FlushFinalBlock()

                Decrypted.Close()

                ' Decodes with UTF8, mirroring Encrypt; the result is cached in _OriginalString.
                _OriginalString = System.Text.Encoding.UTF8.GetString(Target.ToArray())

                Return _OriginalString

            End Function

            Public Function Decrypt(ByVal EncryptedString As String) As String
                _EncryptedString = EncryptedString

                Return Decrypt()

            End Function

            ''' <summary>
            ''' Like the matching Encrypt overload, it writes the type field directly and keeps the
            ''' current provider.
            ''' </summary>
            Public Function Decrypt(ByVal EncryptedString As String, ByVal EncryptionType As RALTENOREncryptionType) As String
                _EncryptedString = EncryptedString
                _EncryptionType = EncryptionType

                Return Decrypt()

            End Function

            Public Function GenerateKey() As String
                ' Returns the same literal text that SetEncryptor turns into key bytes.
                Return "KEY-PLACEHOLDER-24-CHARS"
            End Function

            Public Function GenerateIV() As String
                ' Returns the same literal text that SetEncryptor turns into IV bytes.
                Return "IV-PLACE"
            End Function

            ''' <summary>
            ''' Creates a provider for the selected type, then applies KeySize and fixed key and IV
            ''' bytes. The explicit Key assignment comes after KeySize and replaces the key that
            ''' KeySize generated.
            ''' </summary>
            Private Sub SetEncryptor()
                Select Case _EncryptionType
                    Case RALTENOREncryptionType.DES
                        _CSP = New System.Security.Cryptography.DESCryptoServiceProvider
                    Case RALTENOREncryptionType.RC2
                        _CSP = New System.Security.Cryptography.RC2CryptoServiceProvider
                    Case RALTENOREncryptionType.Rijndael
                        _CSP = New System.Security.Cryptography.RijndaelManaged
                    Case RALTENOREncryptionType.TripleDES
                        _CSP = New System.Security.Cryptography.TripleDESCryptoServiceProvider
                End Select
                _CSP.KeySize = 128
                ' Every instance gets these same key bytes from UTF8 text, which is why a file
                ' written by one process can be read by another.
                _CSP.Key = System.Text.Encoding.UTF8.GetBytes("KEY-PLACEHOLDER-24-CHARS")
                _CSP.IV = System.Text.Encoding.UTF8.GetBytes("IV-PLACE")

            End Sub

        End Class

    End Class


End Namespace
