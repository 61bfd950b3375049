' Exposes a remoting endpoint that hands every incoming message to the global processor, and a
' setup step that registers that endpoint.
Imports CALNENIX.Messaging.Dispatching

Namespace Messaging.ServerSideImplementation
    Public Class MessageReceivingService
        Inherits MarshalByRefObject
        Implements ISynchronousMessageProcessor

        ''' <summary>
        ''' Holds no state of its own; the global processor must be assigned first, or this call
        ''' fails on a null reference.
        ''' </summary>
        Public Function ProcessSync(message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
            Return GlobalMessageDispatchingStrategyContainer.MessageProcessor.ProcessSync(message)
        End Function
    End Class

    Public Class SimpleMessagingServerSetupStrategy
        Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy

        ''' <summary>
        ''' Registers the <see cref="MessageReceivingService">MessageReceivingService</see> in the system to make it receive asynchronous events.
        ''' </summary>
        Public Sub SetUp() Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
            ' SingleCall makes the runtime create a fresh instance per call, under object URI
            ' "MessagingService.rem".
            System.Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(MessageReceivingService), "MessagingService.rem", System.Runtime.Remoting.WellKnownObjectMode.SingleCall)
        End Sub
    End Class
End Namespace
