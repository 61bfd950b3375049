' Wraps the message dispatcher so that every request is checked for a valid access token and every
' eligible reply is signed. Messages marked IMessageWithoutSign go straight through. Messages with
' an access token must hold a full NetworkAccessToken or be a preliminary-token message type, and
' they pass through MilerelAuthenticationStrategy.ValidateNetworkAccessToken before the wrapped
' processor sees them. Any other message is refused.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Security.Network

Namespace Security.Authentication

    Public Class ServerSideAuthenticationProxy
        Implements ISynchronousMessageProcessor

        ''' <summary>
        ''' underlyingProcessor is the processor that actually handles messages.
        ''' ServerSideAuthenticationProxySetupStrategy passes the global dispatcher here.
        ''' </summary>
        Public Sub New(ByVal underlyingProcessor As ISynchronousMessageProcessor, ByVal milerelAuthenticationStrategy As MilerelAuthenticationStrategy)
            Me._underlyingProcessor = underlyingProcessor
            Me._MilerelAuthenticationStrategy = milerelAuthenticationStrategy

        End Sub

        Public ReadOnly Property MilerelAuthenticationStrategy As MilerelAuthenticationStrategy

        Private ReadOnly _underlyingProcessor As ISynchronousMessageProcessor

        ''' <summary>
        ''' This method implements basic sign/validation logic for server business logic.
        ''' </summary>
        ''' <param name="message">Input business logic message.</param>
        ''' <returns>Output business logic message.</returns>
        ''' <remarks>
        ''' This method is used for decorating a standard message processor on the way of client/server communication.
        ''' </remarks>
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements ISynchronousMessageProcessor.ProcessSync
            Dim messageWithAccessToken As IMessageWithAccessToken = Nothing

            ' Tested first, so a message that also carries an access token is forwarded without
            ' validation.
            If (TypeOf message Is IMessageWithoutSign) Then
                message = _underlyingProcessor.ProcessSync(message)
            ElseIf (TypeOf message Is IMessageWithAccessToken) Then
                messageWithAccessToken = CType(message, IMessageWithAccessToken)
                ' A preliminary token is accepted only when the message type itself declares it as
                ' a preliminary-token message, so a preliminary token on any other message is
                ' refused.
                If ((Not TypeOf messageWithAccessToken.NetworkAccessToken Is NetworkAccessToken) AndAlso (Not TypeOf messageWithAccessToken Is IMessageWithPreliminaryNetworkAccessToken)) Then
                    Throw New CALNENIX.Security.ApplicationSecurityException("The specified message must have valid network access token.")
                End If
                Me.MilerelAuthenticationStrategy.ValidateNetworkAccessToken(messageWithAccessToken.NetworkAccessToken)
                message = _underlyingProcessor.ProcessSync(message)

            Else
                Throw New CALNENIX.Security.ApplicationSecurityException("The specified message cannot be processed due to undefined security politic.")
            End If

            ' Replies carrying a token are signed before returning, except the two on-demand
            ' download responses, which are sent unsigned. When the reply has no token yet, a new
            ' NetworkAccessToken is created from the seat of the request's token.
            If (TypeOf message Is IMessageWithAccessToken AndAlso Not TypeOf message Is Server.BusinessMessages.OnDemandScreens.OnDemandScreenDownloadResponse AndAlso Not TypeOf message Is Server.BusinessMessages.OnDemandScreens.FormFileListDownloadResponse) Then
                Dim messageWithNetworkAccessToken As IMessageWithAccessToken = CType(message, IMessageWithAccessToken)
                If (messageWithNetworkAccessToken.NetworkAccessToken Is Nothing) Then
                    messageWithNetworkAccessToken.NetworkAccessToken = New NetworkAccessToken((CType(messageWithAccessToken.NetworkAccessToken, IMilerelUserToken).SeatInformation), Nothing)
                End If
                Me.MilerelAuthenticationStrategy.SignNetworkAccessToken(messageWithNetworkAccessToken.NetworkAccessToken)
            End If
            Return (message)
        End Function
    End Class

End Namespace
