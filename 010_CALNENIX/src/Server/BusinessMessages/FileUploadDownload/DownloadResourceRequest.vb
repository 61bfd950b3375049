' Names a whole resource to download by relative path and resource type. No offset or size is
' sent.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class DownloadResourceRequest
        Inherits MessageWithAccessToken

        Public Property FullRelativeName As String
        Public Property ResourceType As UploadResourceType

    End Class
End Namespace
