' Empty reply to a screen upload, declaring no members beyond MessageWithAccessToken.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.PublishingServices
    <Serializable()> Public Class ScreenUploadResponse
        Inherits MessageWithAccessToken

    End Class
End Namespace
