' Returns a key id, a salt for the previous password and RSA key parameters from
' System.Security.Cryptography.
Imports System.Security.Cryptography
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.SecurityManagement

    <Serializable()> Public Class InitiatePasswordChangeResponse
        Inherits MessageWithAccessToken

        Public Property KeyID As Integer
        Public Property SaltForPreviousPassword As Byte()
        Public Property RSAParameters As RSAParameters

    End Class

End Namespace
