' Returns the outcome of a send-email request: a success flag fixed at construction and a message
' that stays an empty string when the one-argument constructor is used.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication

Namespace Server.BusinessMessages.EmailAndFax

    <Serializable()> Public Class SendEmailResponse
        Inherits MessageWithAccessToken

        Public ReadOnly Property Success As Boolean
        Public ReadOnly Property Message As String = String.Empty

        Public Sub New(ByVal Success As Boolean)
            _Success = Success
        End Sub

        Public Sub New(ByVal Success As Boolean, ByVal Message As String)
            Me.New(Success)
            _Message = Message
        End Sub

    End Class

End Namespace
