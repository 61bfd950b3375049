' Registers the three publishing consumers, for screen upload, screen download and screen
' information requests, with the dictionary-based dispatcher, each keyed by its request type's
' full name.
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Server.BusinessMessages.PublishingServices

Namespace PublishingServices
    Public Class PublishingServicesSetupStrategy
        Implements IEnvironmentSetupStrategy

#Region "ISetupStrategy Members"
        Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp
            Dim screenupload As New ScreenUploadRequestConsumer
            ' Each consumer is a single instance shared by every request of its type.
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(screenupload, GetType(ScreenUploadRequest).FullName)

            Dim screenDownload As New ScreenDownloadRequestConsumer
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(screenDownload, GetType(ScreenDownloadRequest).FullName)

            Dim screenInformation As New ScreenInformationRequestConsumer
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(screenInformation, GetType(ScreenInformationRequest).FullName)
        End Sub
#End Region

    End Class
End Namespace
