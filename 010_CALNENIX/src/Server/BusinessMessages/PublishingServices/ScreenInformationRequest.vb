' Asks for screen information filtered by configuration layer, defaulting to
' ConfigurationLayerType.All, with a flag to include hash sums and a chosen publishing source.
Imports CALNENIX.Enumerations.Configuration
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Server.BusinessMessages

Namespace Server.BusinessMessages.PublishingServices

    <Serializable()> Public Class ScreenInformationRequest
        Inherits MessageWithAccessToken

        Public Property ScreenType As ConfigurationLayerType = ConfigurationLayerType.All
        Public Property IncludeHashsum As Boolean
        Public Property PublishingSource As PublishingSourceType
    End Class
End Namespace
