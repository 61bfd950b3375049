' Answers an existence query with a single Boolean flag, which stays False unless it is set.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.FileUploadDownload
    <Serializable()> Public Class ResourceExistResponse
        Inherits MessageWithAccessToken

        Public Property resourceExist As Boolean
    End Class
End Namespace
