' Registers the installation info read and update consumers with the shared dictionary-based
' dispatcher, each under the full type name of its request message. This must run during
' environment setup, before clients send either request.
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Server.ResourceStorage.InstallationDatabase
Imports CALNENIX.Server.ResourceStorage.InstallationDatabase.ClientInstallationInfoRequest
Imports CALNENIX.Server.ResourceStorage.InstallationDatabase.ClientInstallationInfoUpdateRequest

Namespace InstallationDatabase
    Public Class ClientInstallationInfoRequestConsumerSetupStrategy
        Implements IEnvironmentSetupStrategy

        Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp
            Dim clientInstallationInfoRequestConsumer As ClientInstallationInfoRequestConsumer
            Dim clientInstallationInfoUpdateRequestConsumer As ClientInstallationInfoUpdateRequestConsumer

            clientInstallationInfoRequestConsumer = New ClientInstallationInfoRequestConsumer
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(clientInstallationInfoRequestConsumer, GetType(ClientInstallationInfoRequest).FullName)

            clientInstallationInfoUpdateRequestConsumer = New ClientInstallationInfoUpdateRequestConsumer
            ' The update consumer implements IMessageProcessor rather than
            ' ISynchronousMessageProcessor, so it also offers ProcessAsync.
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(
                    clientInstallationInfoUpdateRequestConsumer,
                    GetType(ClientInstallationInfoUpdateRequest).FullName
            )
        End Sub
    End Class
End Namespace
