' Carries a password change: the login and login user, a key id, the previous password bytes, the
' encrypted hash of the new password, and a password repeat limit.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Server.BusinessMessages.SecurityManagement

Namespace Server.BusinessMessages.SecurityManagement

    <Serializable()> Public Class ChangePasswordRequest
        Inherits MessageWithAccessToken

        Public Property Login As String
        Public Property LoginUser As String
        Public Property KeyID As Integer
        Public Property PreviousPassword As Byte()
        Public Property NewPasswordHashsumEncrypted As Byte()
        Public Property PasswordRepeatLimit As Integer

    End Class

End Namespace
