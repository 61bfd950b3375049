' Registers a PingRequestConsumer, which returns each message unchanged, with the dictionary-based
' dispatcher under the full type name of PingRequestResponse, so test messages of that type are
' echoed back.
Imports CALNENIX.Messaging

Namespace Ping

    Public Class PingServicesSetupStrategy : Implements ExecutionEnvironment.IEnvironmentSetupStrategy

        Public Sub SetUp() Implements ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
            '*** Register the class which handles the pint-pong messages.
            Dim pingConsumer As New PingRequestConsumer
            Dispatching.DictionaryBasedMessageDispatchingStrategy.Instance.Associate( _
                pingConsumer, GetType(ResourceStorage.Ping.PingRequestResponse).FullName)
        End Sub

    End Class

End Namespace
