' Checks a client's salted password hash against the stored password and returns an empty
' AuthenticationResponse on success. The request must carry a PreliminaryNetworkAccessToken. The
' salt that token carries, which StartAuthenticationRequestConsumer generated, is combined with
' the stored hash by AuthenticationSecurityServices.ValidateIncomingPassword. Success is audited.
' Failure is audited and recorded in the seat's login history, and then the original exception is
' rethrown.
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.ResourceStorage
Imports CALNENIX.PADSSAuditLogging

Namespace Security.Authentication
    Public Class AuthenticationRequestConsumer
        Implements CALNENIX.Messaging.ISynchronousMessageProcessor

        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync

            Dim incomeMessage As ResourceStorage.Authentication.AuthenticationRequest = DirectCast(message, ResourceStorage.Authentication.AuthenticationRequest)
            ' An exact type match is required, so tokens of any other type, including a full
            ' NetworkAccessToken, are refused here.
            If (incomeMessage.NetworkAccessToken.GetType() IsNot GetType(PreliminaryNetworkAccessToken)) Then
                Throw New CALNENIX.Security.ApplicationSecurityException("The AuthenticationRequest request must be signed with a preliminary network access token.")
            End If
            Dim preliminaryAccessToken As PreliminaryNetworkAccessToken = CType(incomeMessage.NetworkAccessToken, PreliminaryNetworkAccessToken)
            Dim seat As CALNENIX.Security.Network.SeatInformation = ServerUtilityFunctions.FetchSeatInformationFromMessage(message)

            Try
                ' Uses the salt from the preliminary token. The client must have hashed with that
                ' same per-start salt, or the comparison fails.
                AuthenticationSecurityServices.ValidateIncomingPassword(seat, preliminaryAccessToken.AuthenticationSalt, incomeMessage.HashedPassword)
                PADSSAuditLoggingService.LogAuthenticationSuccessfulEvent(seat)

            Catch ex As Exception
                PADSSAuditLoggingService.LogAuthenticationFailureEvent(seat)
                AuthenticationSecurityServices.UpdateUnSuccessfulLoginStatistics(seat)
                Throw
            End Try

            Return (New ResourceStorage.Authentication.AuthenticationResponse())

        End Function

    End Class
End Namespace
