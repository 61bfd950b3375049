' Asks for a named screen from a given publishing source, with both values set by the caller.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Server.BusinessMessages

Namespace Server.BusinessMessages.PublishingServices
    <Serializable()> Public Class ScreenDownloadRequest
        Inherits MessageWithAccessToken

        Public Property ScreenName As String
        Public Property PublishingSource As PublishingSourceType

    End Class
End Namespace
