' Names the resource, by relative path and resource type, whose URL is asked for.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class GetResourceUrlRequest
        Inherits MessageWithAccessToken

        Public Property FullRelativeName As String
        Public Property ResourceType As UploadResourceType
    End Class
End Namespace
