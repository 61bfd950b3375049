' Holds the one process-wide ISynchronousMessageProcessor that incoming messages are handed to;
' setup code assigns it, receiving code reads it on each call, and a private lock object
' serializes both.
Namespace Messaging.Dispatching

    Public Class GlobalMessageDispatchingStrategyContainer
        Private Shared val_MessageProcessor As ISynchronousMessageProcessor
        Private Shared val_MessageProcessorLock As Object = New Object()

        ''' <summary>
        ''' Private so the class serves only as a holder of shared state.
        ''' </summary>
        Private Sub New()

        End Sub

        ''' <summary>
        ''' Gets or sets the global message processor.
        ''' </summary>
        ''' <value>The global message processor.</value>
        Public Shared Property MessageProcessor As ISynchronousMessageProcessor
            Get
                SyncLock val_MessageProcessorLock
                    Return val_MessageProcessor
                End SyncLock
            End Get
            Set(value As ISynchronousMessageProcessor)
                SyncLock val_MessageProcessorLock
                    val_MessageProcessor = value
                End SyncLock
            End Set
        End Property

    End Class

End Namespace
