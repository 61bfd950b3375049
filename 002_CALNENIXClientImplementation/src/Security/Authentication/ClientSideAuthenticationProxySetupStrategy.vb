#If TRUE
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Delivery
Imports CALNENIX.Client.Implementation.Security.Authentication

Namespace Security.Authentication
    ''' <summary>
    ''' Wraps the default message processor using <see cref="ClientSideAuthenticationProxy"></see>
    ''' </summary>
    ''' <remarks>For the proper work it should be added before the AuthenticationStrategy.</remarks>
    Public Class ClientSideAuthenticationProxySetupStrategy
        Implements IEnvironmentSetupStrategy
        ''' <summary>
        ''' Applies the strategy.
        ''' </summary>
        Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp
            ' The current global processor is wrapped and the proxy is installed in its place, so
            ' messages sent through the container get token handling. Each call to SetUp adds
            ' another wrapping layer.
            Dim proxy = New ClientSideAuthenticationProxy(GlobalMessageDeliveryStrategyContainer.MessageProcessor)
            GlobalMessageDeliveryStrategyContainer.MessageProcessor = proxy
        End Sub
    End Class

End Namespace
#End If
