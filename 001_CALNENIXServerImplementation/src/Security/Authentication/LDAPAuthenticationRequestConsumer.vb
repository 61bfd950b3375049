' Authenticates a seat through an LDAP bind and returns an empty AuthenticationResponse on
' success. The request must carry a PreliminaryNetworkAccessToken. Before any network call,
' IsLoginOfSeat checks that the user name and domain sent with the request match the seat's login.
' AuthenticationSecurityServices.ValidateLDAPUser then binds with the request's user name,
' encrypted password and domain. Success is audited. Failure is audited and recorded in the login
' history, and then the original exception is rethrown.
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.ResourceStorage
Imports CALNENIX.PADSSAuditLogging

Namespace Security.Authentication
    <Serializable()>
    Public Class LDAPAuthenticationRequestConsumer
        Implements CALNENIX.Messaging.ISynchronousMessageProcessor

        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync

            Dim incomeMessage As ResourceStorage.Authentication.LDAPAuthenticationRequest = DirectCast(message, ResourceStorage.Authentication.LDAPAuthenticationRequest)
            If (incomeMessage.NetworkAccessToken.GetType() IsNot GetType(PreliminaryNetworkAccessToken)) Then
                Throw New CALNENIX.Security.ApplicationSecurityException("The AuthenticationRequest request must be signed with a preliminary network access token.")
            End If
            Dim preliminaryAccessToken As PreliminaryNetworkAccessToken = CType(incomeMessage.NetworkAccessToken, PreliminaryNetworkAccessToken)
            Dim seat As CALNENIX.Security.Network.SeatInformation = ServerUtilityFunctions.FetchSeatInformationFromMessage(message)

            Try
                ' The bind is attempted only for the login the seat belongs to, so valid
                ' credentials for a different account still fail here.
                If (Not IsLoginOfSeat(seat, incomeMessage.UserName, incomeMessage.Domain)) Then
                    Throw New CALNENIX.Security.InvalidLoginException("Network Credentials appears to be incorrect.")
                End If
                AuthenticationSecurityServices.ValidateLDAPUser(incomeMessage.UserName, incomeMessage.Password, incomeMessage.Domain)
                PADSSAuditLoggingService.LogAuthenticationSuccessfulEvent(seat)

            Catch ex As Exception
                PADSSAuditLoggingService.LogAuthenticationFailureEvent(seat)
                AuthenticationSecurityServices.UpdateUnSuccessfulLoginStatistics(seat)
                Throw
            End Try

            Return (New ResourceStorage.Authentication.AuthenticationResponse())

        End Function

        Private Shared Function IsLoginOfSeat(ByVal seat As CALNENIX.Security.Network.SeatInformation, ByVal userName As String, ByVal domain As String) As Boolean
            If (seat Is Nothing OrElse String.IsNullOrEmpty(seat.Login) OrElse String.IsNullOrEmpty(userName)) Then
                Return False
            End If
            If String.Equals(seat.Login, userName, StringComparison.OrdinalIgnoreCase) Then
                Return True
            End If
            Return (Not String.IsNullOrEmpty(domain)) AndAlso String.Equals(seat.Login, domain & "\" & userName, StringComparison.OrdinalIgnoreCase)
        End Function

    End Class
End Namespace
