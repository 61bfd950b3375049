' Returns one slice of bytes together with the total file size, so a caller can compare what it
' has received against the whole.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class ChunkedDownloadResourceResponse
        Inherits MessageWithAccessToken

        Public Property Content As Byte()
        Public Property TotalFileSize As Long
    End Class
End Namespace
