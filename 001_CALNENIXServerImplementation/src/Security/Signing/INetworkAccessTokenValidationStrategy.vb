' Contract for signing a network access token with a salt and later validating it against that
' same salt.
Namespace Security.Signing

    Public Interface INetworkAccessTokenValidationStrategy

        Sub Sign(ByVal networkAccessToken As CALNENIX.Security.Network.INetworkAccessToken, ByVal salt() As Byte)

        Sub Validate(ByVal networkAccessToken As CALNENIX.Security.Network.INetworkAccessToken, ByVal salt() As Byte)

    End Interface


End Namespace
