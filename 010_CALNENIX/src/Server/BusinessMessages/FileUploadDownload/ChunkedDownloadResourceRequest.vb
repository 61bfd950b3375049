' Asks for one slice of a stored resource, named by relative path and type, that begins at
' StartPosition and spans ChunkSize bytes.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class ChunkedDownloadResourceRequest
        Inherits MessageWithAccessToken

        Public Property FullRelativeName As String
        Public Property ResourceType As UploadResourceType
        Public Property StartPosition As Long
        Public Property ChunkSize As Long
    End Class
End Namespace
