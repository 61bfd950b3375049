' Returns the requested screen information packed into one DataSet.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.PublishingServices
    <Serializable()> Public Class ScreenInformationResponse
        Inherits MessageWithAccessToken

        Public Property ScreenInfo As DataSet

    End Class
End Namespace
