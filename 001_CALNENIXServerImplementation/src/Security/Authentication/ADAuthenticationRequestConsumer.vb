' Authenticates a seat's login against Windows or Active Directory and answers with an empty
' AuthenticationResponse when the credentials are accepted. ProcessSync accepts the request only
' when it carries a PreliminaryNetworkAccessToken. It gets the seat from the message, and
' GetPassword decrypts the password the client sent.
' AuthenticationSecurityServices.ValidateActiveDirectoryUser then checks the login and password. A
' success or failure audit event is written on each path, and a failure also marks the seat's
' login-history row as unsuccessful before the original exception is rethrown.
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.ResourceStorage
Imports CALNENIX.PADSSAuditLogging

Namespace Security.Authentication
    Public Class ADAuthenticationRequestConsumer
        Implements CALNENIX.Messaging.ISynchronousMessageProcessor

        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync

            Dim incomeMessage As ResourceStorage.Authentication.ADAuthenticationRequest = DirectCast(message, ResourceStorage.Authentication.ADAuthenticationRequest)
            ' Exact type comparison, so a subclass of PreliminaryNetworkAccessToken is refused as
            ' well.
            If (incomeMessage.NetworkAccessToken.GetType() IsNot GetType(PreliminaryNetworkAccessToken)) Then
                Throw New CALNENIX.Security.ApplicationSecurityException("The AuthenticationRequest request must be signed with a preliminary network access token.")
            End If
            Dim preliminaryAccessToken As PreliminaryNetworkAccessToken = CType(incomeMessage.NetworkAccessToken, PreliminaryNetworkAccessToken)
            Dim seat As CALNENIX.Security.Network.SeatInformation = ServerUtilityFunctions.FetchSeatInformationFromMessage(message)

            Try
                ' The login comes from the seat, not from the request, so the password is checked
                ' against the account the seat was opened for.
                AuthenticationSecurityServices.ValidateActiveDirectoryUser(seat.Login, GetPassword(incomeMessage.HashedPassword))
                PADSSAuditLoggingService.LogAuthenticationSuccessfulEvent(seat)

            Catch ex As Exception
                PADSSAuditLoggingService.LogAuthenticationFailureEvent(seat)
                AuthenticationSecurityServices.UpdateUnSuccessfulLoginStatistics(seat)
                ' The bare Throw keeps the original exception and stack. Note that if the
                ' statistics update above throws, its exception propagates instead.
                Throw
            End Try

            Return (New ResourceStorage.Authentication.AuthenticationResponse())

        End Function

        ''' <summary>
        ''' Decrypts the value and returns the text after the first "|". For example, "x|y" gives
        ''' "y" and "a|b|c" gives "b". A value with no "|" fails the index, and any decryption or
        ''' split failure becomes InvalidPasswordException, so callers never see the underlying
        ''' error.
        ''' </summary>
        Private Function GetPassword(ByVal hashedPassword As String) As String
            Dim password As String
            Try
                password = Common.Encryption.Decrypt(hashedPassword)
                password = password.Split(CChar("|"))(1)
                Return password
            Catch ex As Exception
                Throw New CALNENIX.Security.InvalidPasswordException("The password is invalid")
            End Try
        End Function

    End Class
End Namespace
