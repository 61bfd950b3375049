Imports CALNENIX.Messaging

Namespace Ping

    ''' <summary>
    ''' Provides the handling strategy for ping-pong messages (which are used for testing
    ''' connectivity with the timeserver).
    ''' </summary>
    Public Class PingRequestConsumer : Implements ISynchronousMessageProcessor

        ''' <summary>
        ''' The same message object is sent back. A reply only shows that the server received and
        ''' dispatched it.
        ''' </summary>
        Public Function ProcessSync(message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
            Return message
        End Function

    End Class

End Namespace
