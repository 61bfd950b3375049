Imports System
Imports System.Security.Cryptography

Namespace Common

''' <summary> Helper Class for Installing Common Encryption Objects in some DLL's </summary>
<Serializable> Public Class Encryption
    Private Shared _ReflectedEncryption As CALNENIX.Encryption.EncryptionReflection

    Private Shared Sub LoadReflectedEncryption()

        Try

            If _ReflectedEncryption Is Nothing Then _ReflectedEncryption = New CALNENIX.Encryption.EncryptionReflection

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>Encrypt an object.</summary>
    Public Overloads Shared Function Encrypt(StringToEncrypt As String) As String
        LoadReflectedEncryption()
        Return _ReflectedEncryption.Encrypt(StringToEncrypt)
    End Function

    ''' <summary> Encrypt an object.</summary>
    Public Overloads Shared Function Encrypt(IntegerToEncrypt As Integer) As String
        LoadReflectedEncryption()
        Return _ReflectedEncryption.Encrypt(IntegerToEncrypt)
    End Function


    ''' <summary> Encrypt an object.</summary>
    ''' <param name="BooleanToEncrypt"> The Boolean Object to Encrypt</param>
    ''' <returns>An Encrypted Boolean value as a string format.  Test for "true" or "false" before converting back to a boolean. </returns>

    Public Overloads Shared Function Encrypt(BooleanToEncrypt As Boolean) As String
        LoadReflectedEncryption()
        Return _ReflectedEncryption.Encrypt(BooleanToEncrypt)
    End Function


    ''' <summary> Encrypt an object.</summary>
    ''' <param name="ObjectToEncrypt"> The string to encrypt. </param>

    Public Overloads Shared Function Encrypt(ObjectToEncrypt As Object) As Object
        LoadReflectedEncryption()
        Return _ReflectedEncryption.Encrypt(ObjectToEncrypt)
    End Function


    ''' <summary> Encrypt an object.</summary>
    ''' <param name="StringToEncrypt"> Text that should be encrypted. </param>
    ''' <param name="Algorithm"> The Algorithm that should be used to encrypt the string. </param>
    Public Overloads Shared Function Encrypt(StringToEncrypt As String,
                                             Algorithm As CALNENIX.Enumerations.Cryptography.EncyryptionAlgorithms) _
        As String
        LoadReflectedEncryption()
        Return _ReflectedEncryption.Encrypt(StringToEncrypt, Algorithm)
    End Function


    ''' <summary> Decrypt an object.</summary>
    Public Overloads Shared Function Decrypt(StringToDecrypt As String) As String
        LoadReflectedEncryption()
        Return _ReflectedEncryption.Decrypt(StringToDecrypt)
    End Function


    ''' <summary> Decrypt an object.</summary>
    Public Overloads Shared Function Decrypt(IntegerToDecrypt As Integer) As Integer
        LoadReflectedEncryption()
        Return _ReflectedEncryption.Decrypt(IntegerToDecrypt)
    End Function


    ''' <summary> Decrypt an object.</summary>
    Public Overloads Shared Function Decrypt(BooleanToDecrypt As Boolean) As Boolean
        LoadReflectedEncryption()
        Return _ReflectedEncryption.Decrypt(BooleanToDecrypt)
    End Function


    ''' <summary> Decrypt an object.</summary>
    Public Overloads Shared Function Decrypt(ObjectToDecrypt As Object) As Object
        LoadReflectedEncryption()
        Return _ReflectedEncryption.Decrypt(ObjectToDecrypt)
    End Function


    ''' <summary> Decrypt an object.</summary>
    ''' <param name="StringToDecrypt"> The string that should be decrypted. </param>
    Public Overloads Shared Function Decrypt(StringToDecrypt As String,
                                             Algorithm As CALNENIX.Enumerations.Cryptography.EncyryptionAlgorithms) _
        As String
        LoadReflectedEncryption()
        Return _ReflectedEncryption.Decrypt(StringToDecrypt, Algorithm)
    End Function

End Class

End Namespace
