' Empty reply to setting a new password, inheriting only the MessageWithAccessToken members.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.SecurityManagement

    <Serializable()> Public Class CreateNewPasswordResponse
        Inherits MessageWithAccessToken

    End Class

End Namespace
