' Starts a password change and declares no fields of its own beyond the inherited access token.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.SecurityManagement

    <Serializable()> Public Class InitiatePasswordChangeRequest
        Inherits MessageWithAccessToken

    End Class

End Namespace
