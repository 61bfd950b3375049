' Starts an authentication handshake by returning a ClientVersionApprovedResponse that carries a
' PreliminaryNetworkAccessToken. The token holds the requesting seat and a freshly generated salt.
' The consumers for password, AD and LDAP requests require this preliminary token type, and
' AuthenticationRequestConsumer uses its salt to check the hashed password.
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.ResourceStorage.Authentication

Namespace Security.Authentication
    Public Class StartAuthenticationRequestConsumer
        Implements Messaging.ISynchronousMessageProcessor

        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync
            Dim startRequest As StartAuthenticationRequest = CType(message, StartAuthenticationRequest)
            Dim approvedResponse As ClientVersionApprovedResponse = New ClientVersionApprovedResponse()
            ' A new salt is generated on every call, so each handshake expects a different network
            ' hash.
            approvedResponse.NetworkAccessToken = New PreliminaryNetworkAccessToken(startRequest.SeatInformation, CALNENIX.Shared.Algorithms.GeneralUtilityFunctions.GenerateSalt(), Nothing)
            Return (approvedResponse)
        End Function

    End Class
End Namespace
