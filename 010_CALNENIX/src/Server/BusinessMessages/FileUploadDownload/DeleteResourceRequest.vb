' Names the resource to delete by its relative path and resource type, alongside the inherited
' access token.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class DeleteResourceRequest
        Inherits MessageWithAccessToken

        Public Property FullRelativeName As String
        Public Property ResourceType As UploadResourceType
    End Class
End Namespace
