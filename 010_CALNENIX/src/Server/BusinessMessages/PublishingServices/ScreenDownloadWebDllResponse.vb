' Returns a screen's DLL content as bytes, together with the screen name and its configuration
' layer.
Imports CALNENIX.Enumerations.Configuration
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.PublishingServices

    <Serializable()> Public Class ScreenDownloadWebDllResponse
        Inherits MessageWithAccessToken

        Public Property ScreenName As String
        Public Property DllContent As Byte()
        Public Property ConfigurationLayerType As ConfigurationLayerType

    End Class

End Namespace
