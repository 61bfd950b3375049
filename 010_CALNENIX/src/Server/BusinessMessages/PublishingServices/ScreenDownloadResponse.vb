' Returns one screen as separate byte arrays for its screen, task, CSS and workflow rule
' definitions, tagged with its name and configuration layer. Any array left unset stays Nothing.
Imports CALNENIX.Enumerations.Configuration
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.PublishingServices

    <Serializable()> Public Class ScreenDownloadResponse
        Inherits MessageWithAccessToken

        Public Property ScreenName As String
        Public Property ScreenDefinition As Byte()
        Public Property TaskDefinition As Byte()
        Public Property CssDefinition As Byte()
        Public Property WorkflowRuleApp As Byte()
        Public Property ConfigurationLayerType As ConfigurationLayerType

    End Class

End Namespace
