' Asks whether a resource exists, identifying it by relative path, a separate resource name and a
' resource type.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class ResourceExistRequest
        Inherits MessageWithAccessToken

        Public Property FullRelativeName As String
        Public Property ResourceName As String
        Public Property ResourceType As UploadResourceType
    End Class
End Namespace
