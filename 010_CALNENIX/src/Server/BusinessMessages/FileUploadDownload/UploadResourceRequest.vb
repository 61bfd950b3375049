' Uploads a whole resource as one byte array to a relative path of a given type. Overwrite states
' whether an existing resource may be replaced.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class UploadResourceRequest
        Inherits MessageWithAccessToken

        Public Property Content As Byte()
        Public Property FullRelativeName As String
        Public Property Overwrite As Boolean
        Public Property ResourceType As UploadResourceType

    End Class
End Namespace
