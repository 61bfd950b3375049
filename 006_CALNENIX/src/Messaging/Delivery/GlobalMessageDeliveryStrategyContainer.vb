' Holds one process-wide IMessageProcessor that any code can read or replace. Both accessors lock
' the same private object, so a read never overlaps a write.
Namespace Messaging.Delivery
    Public Class GlobalMessageDeliveryStrategyContainer
        Private Sub New()
        End Sub

        Private Shared val_MessageProcessorLock As New Object()
        ''' <summary>
        ''' This is Nothing until a caller assigns it, so readers must handle Nothing.
        ''' </summary>
        Private Shared val_MessageProcessor As IMessageProcessor

        Public Shared Property MessageProcessor() As IMessageProcessor
            Get
                SyncLock val_MessageProcessorLock
                    Return val_MessageProcessor
                End SyncLock
            End Get
            Set(ByVal value As IMessageProcessor)
                SyncLock val_MessageProcessorLock
                    val_MessageProcessor = value
                End SyncLock
            End Set
        End Property
    End Class
End Namespace
