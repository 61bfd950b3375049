' Sets a new password without sending the previous one, carrying the login, login user, a key id
' and the encrypted hash of the new password.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Server.BusinessMessages.SecurityManagement

Namespace Server.BusinessMessages.SecurityManagement

    <Serializable()> Public Class CreateNewPasswordRequest
        Inherits MessageWithAccessToken

        Public Property Login As String
        Public Property LoginUser As String
        Public Property KeyID As Integer
        Public Property NewPasswordHashsumEncrypted As Byte()

    End Class

End Namespace
