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
            ' The proxy reads the seat provider from its context; the seat provider setup strategy
            ' (run before this one) leaves it in GlobalSeatInformationProviderContainer.
            Dim remotingContext As New CALNENIX.Messaging.RemotingContext.BaseRemotingContext()
            remotingContext.MessageProcessor = GlobalMessageDeliveryStrategyContainer.MessageProcessor
            remotingContext.Contexts(CALNENIX.Messaging.RemotingContext.KnownRemotingContexts.ISeatInformationProvider) = GlobalSeatInformationProviderContainer.SeatInformationProvider
            Dim proxy = New ClientSideAuthenticationProxy(remotingContext)
            remotingContext.NetworkAccessTokenStorage = proxy
            GlobalMessageDeliveryStrategyContainer.MessageProcessor = proxy
        End Sub
    End Class

End Namespace
#End If
