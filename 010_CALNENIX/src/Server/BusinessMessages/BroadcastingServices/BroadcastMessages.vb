' Data contracts for broadcast messaging: one message record, a list type for messages, and send
' and receive request/response pairs. Every request and response inherits MessageWithAccessToken.
' A client sends one BroadcastMessage and gets a Boolean Result. To receive, it passes the highest
' MessageId it already holds and gets a BroadcastMessages list back.
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.BroadcastingServices

    ''' <summary>
    ''' One message broadcast to every user, or privately to the users listed in Receiver (";"-separated).
    ''' </summary>
    <Serializable()> Public Class BroadcastMessage

        Public Property MessageId As Long
        Public Property TimeSent As Date
        Public Property Subject As String
        Public Property Message As String
        Public Property IsPrivate As Boolean
        Public Property Sender As String
        Public Property Receiver As String

        ''' <summary>
        ''' MemberwiseClone makes a shallow copy. Every member is a value type or an immutable
        ''' String, so the copy shares nothing that can be changed.
        ''' </summary>
        Public Function Clone() As BroadcastMessage
            Return DirectCast(MemberwiseClone(), BroadcastMessage)
        End Function

    End Class

    ''' <summary>
    ''' A named List type, marked Serializable, so a message list can travel as one property.
    ''' </summary>
    <Serializable()> Public Class BroadcastMessages
        Inherits List(Of BroadcastMessage)
    End Class

    <Serializable()> Public Class BroadcastMessageSendRequest
        Inherits MessageWithAccessToken

        Public Property Message As BroadcastMessage
    End Class

    <Serializable()> Public Class BroadcastMessageSendResponse
        Inherits MessageWithAccessToken

        Public Property Result As Boolean
    End Class

    ''' <summary>
    ''' LastMessageId 0 asks for every message whose id is above 0.
    ''' </summary>
    <Serializable()> Public Class BroadcastMessageReceiveRequest
        Inherits MessageWithAccessToken

        ''' <summary>
        ''' Only messages with a greater MessageId are returned.
        ''' </summary>
        Public Property LastMessageId As Long
        Public Property UserId As String
    End Class

    <Serializable()> Public Class BroadcastMessageReceiveResponse
        Inherits MessageWithAccessToken

        Public Property Messages As BroadcastMessages
    End Class

End Namespace
