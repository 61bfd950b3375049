' Computes an MD5 digest of a file and returns it as lowercase hexadecimal text. CalculateFileHash
' streams the file into the hash provider and then hands the resulting bytes to ByteArrayToString.
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

Namespace Common
''' <summary>
''' Класс потокобезопасный
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class FileHash

    Public Function CalculateFileHash(ByVal FilePath As String) As String
        Dim arrBuffer As Byte()
        Using oFs As New FileStream(FilePath, FileMode.Open, FileAccess.Read)
            Using hashProvider = New MD5CryptoServiceProvider()
                arrBuffer = hashProvider.ComputeHash(oFs)
                Return ByteArrayToString(arrBuffer)
            End Using
        End Using
    End Function

    Private Function ByteArrayToString(ByVal arrInput() As Byte) As String
        Dim sb As New StringBuilder(arrInput.Length * 2)
        For i As Integer = 0 To arrInput.Length - 1
            ' X2 gives two uppercase hex digits per byte, so 10 becomes "0A". The final ToLower
            ' turns that into "0a", so a 16-byte MD5 yields 32 lowercase characters.
            sb.Append(arrInput(i).ToString("X2"))
        Next
        Return sb.ToString().ToLower
    End Function

End Class
End Namespace
