' Returns the requested resource's full content as a single byte array.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class DownloadResourceResponse
        Inherits MessageWithAccessToken

        Public Property Content As Byte()

    End Class
End Namespace
