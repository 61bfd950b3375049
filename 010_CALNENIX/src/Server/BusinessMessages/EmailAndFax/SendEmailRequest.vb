' Carries an outgoing e-mail with its sender, reply-to, three recipient lists, subject, body, HTML
' flag, attachments and an activity id. The address and list members have no setters, so callers
' fill the objects created here in place. Validate then requires some sender and some recipient.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Server.BusinessMessages.EmailAndFax

Namespace Server.BusinessMessages.EmailAndFax

    <Serializable()> Public Class SendEmailRequest
        Inherits MessageWithAccessToken

        Public ReadOnly Property From() As EmailAddress = New EmailAddress
        Public ReadOnly Property ReplyTo() As EmailAddress = New EmailAddress

        Public ReadOnly Property [To]() As EmailAddresses = New EmailAddresses
        Public ReadOnly Property Cc() As EmailAddresses = New EmailAddresses
        Public ReadOnly Property Bcc() As EmailAddresses = New EmailAddresses

        Public Property Subject() As String = String.Empty
        Public Property Body() As String = String.Empty
        Public ReadOnly Property Attachments() As EmailAttachments = New EmailAttachments

        ''' <summary>
        ''' The sender is checked first, and AndAlso skips the recipient check once that check
        ''' fails.
        ''' </summary>
        Public Function Validate() As Boolean
            Return _
                ValidateSender() AndAlso
                ValidateRecipients()
        End Function
        ''' <summary>
        ''' A filled ReplyTo alone passes, even when From is empty.
        ''' </summary>
        Private Function ValidateSender() As Boolean
            Return _
                From.Address.Length > 0 OrElse
                ReplyTo.Address.Length > 0
        End Function
        Private Function ValidateRecipients() As Boolean
            Return _
                [To].Count > 0 OrElse
                Cc.Count > 0 OrElse
                Bcc.Count > 0
        End Function

        Public Property IsBodyHtml As Boolean
        Public Property ActivityId As Long = 0

    End Class

End Namespace
