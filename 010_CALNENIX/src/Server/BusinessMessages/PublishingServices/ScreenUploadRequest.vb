' Uploads one screen file's bytes under a screen name, file type and publishing source. Overwrite
' starts as True unless the caller sets it to False.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Namespace Server.BusinessMessages.PublishingServices
    <Serializable()> Public Class ScreenUploadRequest
        Inherits MessageWithAccessToken

        Public Property Content As Byte()
        Public Property ScreenName As String
        Public Property FileType As ScreenFileType
        Public Property Overwrite As Boolean = True
        Public Property PublishingSource As PublishingSourceType

    End Class
End Namespace
