' Reply to a URL request, declaring no members beyond those of MessageWithAccessToken.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class GetResourceUrlResponse
        Inherits MessageWithAccessToken

    End Class
End Namespace
