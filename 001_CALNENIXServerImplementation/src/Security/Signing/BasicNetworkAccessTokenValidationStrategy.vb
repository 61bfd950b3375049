' Signs and checks network access tokens with HMAC-SHA1, keyed by a salt the caller supplies. Sign
' stores the hash of the token's assembled parameter line in ServerSideSign. Validate recomputes
' that hash and throws InvalidAccessTokenException when the signature is missing or different, so
' both calls need the same salt and the same parameter line.
Imports System.Security.Cryptography
Imports System.Text
Imports CALNENIX.Security.Network
Imports CALNENIX.Shared.Algorithms


Namespace Security.Signing

    Public Class BasicNetworkAccessTokenValidationStrategy
        Implements INetworkAccessTokenValidationStrategy

        Public Sub Sign(ByVal networkAccessToken As CALNENIX.Security.Network.INetworkAccessToken, ByVal salt() As Byte) Implements INetworkAccessTokenValidationStrategy.Sign

            networkAccessToken.ServerSideSign = CalculateSign(networkAccessToken.AssembleParameterLine(), salt)

        End Sub

        Public Sub Validate(ByVal networkAccessToken As CALNENIX.Security.Network.INetworkAccessToken, ByVal salt() As Byte) Implements INetworkAccessTokenValidationStrategy.Validate

            ' A token that was never signed fails here, before any hashing.
            If networkAccessToken.ServerSideSign Is Nothing Then
                Throw New InvalidAccessTokenException()
            End If


            If Not GeneralUtilityFunctions.CompareByteBuffers(networkAccessToken.ServerSideSign, CalculateSign(networkAccessToken.AssembleParameterLine(), salt)) Then
                Throw New InvalidAccessTokenException()
            End If

        End Sub


        Private Function CalculateSign(ByVal tokenContent As String, ByVal salt() As Byte) As Byte()
            Dim strategy As HMACSHA1
            strategy = New HMACSHA1(salt)
            Try
                ' The text is encoded as UTF-32, four bytes per code point, so a signature
                ' computed over another encoding will not match. Clear in the Finally releases the
                ' HMAC's key state.
                Dim TextBuffer() As Byte = System.Text.Encoding.UTF32.GetBytes(tokenContent)
                Return strategy.ComputeHash(TextBuffer)
            Finally
                strategy.Clear()
            End Try
        End Function

    End Class

End Namespace
