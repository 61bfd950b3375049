' Registers the authentication message handlers and installs the authentication proxy in front of
' the global message processor. AuthenticationServicesSetupStrategy maps each authentication
' request type, keyed by its full type name, to its consumer in the shared dictionary dispatcher.
' ServerSideAuthenticationProxySetupStrategy wraps whatever processor is global at the moment it
' runs. Running it more than once would stack one proxy on top of another. The wiring uses
' BasicNetworkAccessTokenValidationStrategy for signing and validation.
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Server.Implementation.Security.Signing

Namespace Security.Authentication
    Public Class AuthenticationServicesSetupStrategy
        Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy

        Public Sub SetUp() Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp

            Dim start_AuthenticationRequestConsumer As New StartAuthenticationRequestConsumer()
            ' Requests are routed by the full type name, so renaming or moving a request class
            ' requires no change here.
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(start_AuthenticationRequestConsumer, GetType(CALNENIX.Server.ResourceStorage.Authentication.StartAuthenticationRequest).FullName)

            Dim authenticationConsumer As New AuthenticationRequestConsumer()
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(authenticationConsumer, GetType(CALNENIX.Server.ResourceStorage.Authentication.AuthenticationRequest).FullName)

            Dim adAuthenticationConsumer As New ADAuthenticationRequestConsumer()
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(adAuthenticationConsumer, GetType(CALNENIX.Server.ResourceStorage.Authentication.ADAuthenticationRequest).FullName)

            Dim userOptionsConsumer As New UserOptionsRequestConsumer()
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(userOptionsConsumer, GetType(CALNENIX.Server.ResourceStorage.Authentication.UserOptionsRequest).FullName)

            Dim ldapAuthenticationConsumer As New LDAPAuthenticationRequestConsumer()
            DictionaryBasedMessageDispatchingStrategy.Instance.Associate(ldapAuthenticationConsumer, GetType(CALNENIX.Server.ResourceStorage.Authentication.LDAPAuthenticationRequest).FullName)

        End Sub

    End Class

    Public Class ServerSideAuthenticationProxySetupStrategy
        Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy

        Public Sub SetUp() Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp

            Dim validationStrategy As New BasicNetworkAccessTokenValidationStrategy()
            Dim authenticationStrategy As New MilerelAuthenticationStrategy(validationStrategy)
            ' Captures the current global processor as the wrapped one, so the dispatcher must
            ' already be installed before this runs.
            Dim authenticationProxy As New ServerSideAuthenticationProxy(GlobalMessageDispatchingStrategyContainer.MessageProcessor, authenticationStrategy)
            ' From here on, every message reaches the dispatcher only through the proxy.
            GlobalMessageDispatchingStrategyContainer.MessageProcessor = authenticationProxy

        End Sub

    End Class
End Namespace
