' Turns a SendEmailRequest into a MailMessage and sends it through an SmtpClient built from the
' global configuration settings. The steps run in a fixed order: a missing server address throws,
' an invalid request returns a failed response, optional settings shape the client, then the
' message is built and sent. SMTP failures come back as a failed response carrying the exception
' text; other exceptions propagate to the caller.
Imports System.Net
Imports System.Net.Mail
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Messaging
Imports CALNENIX.Server.BusinessMessages.EmailAndFax

Namespace EmailAndFax

    ''' <summary>
    ''' Sends the e-mail of a SendEmailRequest through the SMTP server named by the Smtp.* settings
    ''' </summary>
    ''' <remarks></remarks>
    Public Class SendEmailRequestConsumer
        Implements ISynchronousMessageProcessor

        Public Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
            ' Any other message type throws InvalidCastException here.
            Dim request As SendEmailRequest = DirectCast(message, SendEmailRequest)
            Dim settings As IConfigurationSettings = GlobalConfigurationSettingsContainer.ConfigurationSettings

            Dim serverAddress As String = settings.GetValue(Constants.EmailAndFax.C_CONFIGURATION_FILE_SMTPSERVERADDRESS)
            ' A missing server is a configuration fault, so it is thrown instead of returned, and
            ' is checked before the request itself.
            If String.IsNullOrEmpty(serverAddress) Then
                Throw New MissingSMTPServerConfigurationException()
            End If

            If Not request.Validate() Then
                Return New SendEmailResponse(False, "The e-mail needs a sender and at least one recipient.")
            End If

            Dim client As New SmtpClient(serverAddress)
            Dim value As String = settings.GetValue(Constants.EmailAndFax.C_CONFIGURATION_FILE_SMTPSERVERPORT)
            ' Each optional setting left empty keeps the SmtpClient default; values CInt or CBool
            ' cannot convert, such as "yes" for EnableSsl, throw InvalidCastException.
            If Not String.IsNullOrEmpty(value) Then client.Port = CInt(value)
            value = settings.GetValue(Constants.EmailAndFax.C_CONFIGURATION_FILE_ENABLESSL)
            If Not String.IsNullOrEmpty(value) Then client.EnableSsl = CBool(value)
            value = settings.GetValue(Constants.EmailAndFax.C_CONFIGURATION_FILE_SMTPTIMEOUT)
            ' SmtpClient.Timeout is in milliseconds, so "30000" waits 30 seconds.
            If Not String.IsNullOrEmpty(value) Then client.Timeout = CInt(value)
            value = settings.GetValue(Constants.EmailAndFax.C_CONFIGURATION_FILE_USEDEFAULTCREDENTIALS)
            ' Default credentials take precedence over a configured user name; explicit
            ' credentials are set only when a user name is present, and password or domain may be
            ' Nothing.
            If Not String.IsNullOrEmpty(value) AndAlso CBool(value) Then
                client.UseDefaultCredentials = True
            Else
                value = settings.GetValue(Constants.EmailAndFax.C_CONFIGURATION_FILE_CREDENTIALSUSERNAME)
                If Not String.IsNullOrEmpty(value) Then
                    client.Credentials = New NetworkCredential(value,
                        settings.GetValue(Constants.EmailAndFax.C_CONFIGURATION_FILE_CREDENTIALSPASSWORD),
                        settings.GetValue(Constants.EmailAndFax.C_CONFIGURATION_FILE_CREDENTIALSDOMAIN))
                End If
            End If

            Using mail As New MailMessage()
                ' A request may name only a reply-to address; it then sends as that address
                If request.From.Address.Length > 0 Then
                    mail.From = New MailAddress(request.From.Address, request.From.DisplayName)
                Else
                    mail.From = New MailAddress(request.ReplyTo.Address, request.ReplyTo.DisplayName)
                End If
                ' The reply-to address is added even when it already serves as the sender.
                If request.ReplyTo.Address.Length > 0 Then
                    mail.ReplyToList.Add(New MailAddress(request.ReplyTo.Address, request.ReplyTo.DisplayName))
                End If
                For Each address As EmailAddress In request.To
                    mail.To.Add(New MailAddress(address.Address, address.DisplayName))
                Next
                For Each address As EmailAddress In request.Cc
                    mail.CC.Add(New MailAddress(address.Address, address.DisplayName))
                Next
                For Each address As EmailAddress In request.Bcc
                    mail.Bcc.Add(New MailAddress(address.Address, address.DisplayName))
                Next
                mail.Subject = request.Subject
                mail.Body = request.Body
                mail.IsBodyHtml = request.IsBodyHtml
                For Each file As EmailAttachment In request.Attachments
                    ' Each attachment reads from its own stream over the content bytes; disposing
                    ' the MailMessage at the end of Using releases them.
                    mail.Attachments.Add(New Attachment(New Global.System.IO.MemoryStream(file.Content), file.FileName))
                Next

                ' Only SmtpException is caught; errors such as a malformed address arise earlier,
                ' outside this Try, and propagate.
                Try
                    client.Send(mail)
                Catch ex As SmtpException
                    Return New SendEmailResponse(False, ex.Message)
                End Try
            End Using

            Return New SendEmailResponse(True)
        End Function

    End Class

End Namespace
