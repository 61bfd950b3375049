#If TRUE
Imports CALNENIX.Messaging
Imports CALNENIX.Security
Imports CALNENIX.Security.Network
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Server.ResourceStorage.Authentication
Imports CALNENIX.Common
Imports CALNENIX.Configuration
Imports CALNENIX.Enumerations.Configuration

Namespace Security.Authentication
    ''' <summary>
    ''' Provides basic network access token retrieval function
    ''' </summary>
    Friend NotInheritable Class ClientSideAuthenticationStrategy
        ''' <summary>
        ''' Starts authentication process using information from the seat information provider and ping generating token message processor
        ''' </summary>
        Public Function GetAuthenticationToken(seatInformation As SeatInformation, password As String, messageProcessor As IMessageProcessor) As INetworkAccessToken
            ' The server records the attempt (and refuses locked or inactive accounts); the id of
            ' its login history row goes with the seat, so that a refused password is counted.
            Dim userOptionsRequest As New UserOptionsRequest()
            userOptionsRequest.SeatInformation = seatInformation
            seatInformation.InstanceId = CType(messageProcessor.ProcessSync(userOptionsRequest), UserOptionsResponse).InstanceId

            ' Enable LDAP based integration for the user with username containing domain + "\" + username
            If IsLDAPUser(seatInformation.Login) Then
                Return GetAuthenticationTokenLDAP(seatInformation, password, messageProcessor)
            End If

            ' Enable AD based integration for the user with username containing domain + "\" + username
            If IsADUser(seatInformation.Login) AndAlso seatInformation.Login.Contains(Environment.UserDomainName) Then
                Return GetAuthenticationTokenWin(seatInformation, password, messageProcessor)
            End If

            Return GetAuthenticationTokenMilerel(seatInformation, password, messageProcessor)
        End Function

        ''' <summary>
        ''' Check if the user is LDAP based user
        ''' </summary>
        ''' <param name="UserId">User login name</param>
        ''' <returns>
        ''' True - If user is LDAP based user
        ''' False - If user is not LDAP user
        '''</returns>
        Private Function IsLDAPUser(ByVal UserId As String) As Boolean
            ' True only for a non-empty login containing a backslash while
            ' UserInterface.EnableLDAPIntegration equals "true", ignoring case. A missing setting
            ' or any other value gives False.
            If Not String.IsNullOrEmpty(UserId) Then
                If UserId.Contains("\") Then
                    Dim EnableLDAP As String = Settings.GetValue("UserInterface.EnableLDAPIntegration", SettingsPropertyTypeEnum.Application)
                    If String.IsNullOrEmpty(EnableLDAP) OrElse String.Compare(EnableLDAP, "true", True) <> 0 Then
                        Return False
                    End If
                    Return True
                End If
            End If

            Return False
        End Function

        ''' <summary>
        ''' Check if the user is Active Directory based user
        ''' </summary>
        ''' <param name="UserId">User login name</param>
        ''' <returns>
        ''' TRUE - If user is Active Directory based user
        ''' FALSE - If user is not Active Directory user
        '''</returns>
        Private Function IsADUser(ByVal UserId As String) As Boolean
            ' Same rule as IsLDAPUser, but it reads
            ' UserInterface.EnableActiveDirectoryIntegration.
            If Not String.IsNullOrEmpty(UserId) Then
                If UserId.Contains("\") Then
                    Dim EnableAD As String = Settings.GetValue("UserInterface.EnableActiveDirectoryIntegration", SettingsPropertyTypeEnum.Application)
                    If String.IsNullOrEmpty(EnableAD) OrElse String.Compare(EnableAD, "true", True) <> 0 Then
                        Return False
                    End If
                    Return True
                End If
            End If

            Return False
        End Function

        ''' <summary>
        ''' Starts authentication process using information from the seat information provider and ping generating token message processor
        ''' </summary>
        Private Function GetAuthenticationTokenWin(seatInformation As SeatInformation, password As String, messageProcessor As IMessageProcessor) As INetworkAccessToken
            ' Every path first sends StartAuthenticationRequest. The token from its response must
            ' be carried by the second request.
            Dim startAuthRequest As New StartAuthenticationRequest()

            startAuthRequest.SeatInformation = seatInformation
            ' CType throws InvalidCastException if the server answers with any other message type.
            Dim eSignInVersion As ClientVersionApprovedResponse = CType(messageProcessor.ProcessSync(startAuthRequest), ClientVersionApprovedResponse)

            ' Active Directory Authentication
            Dim adAuthenticationRequest As New ADAuthenticationRequest()
            adAuthenticationRequest.NetworkAccessToken = eSignInVersion.NetworkAccessToken
            ' The server reads the password as the second '|'-separated part of the decrypted value.
            adAuthenticationRequest.HashedPassword = CALNENIX.Common.Encryption.Encrypt(seatInformation.Login & "|" & password)
            Dim authenticatedUserResult As AuthenticationResponse = CType(messageProcessor.ProcessSync(adAuthenticationRequest), AuthenticationResponse)

            Return authenticatedUserResult.NetworkAccessToken
        End Function

        ''' <summary>
        ''' Starts authentication process using information from the seat information provider and ping generating token message processor
        ''' </summary>
        Private Function GetAuthenticationTokenMilerel(seatInformation As SeatInformation, password As String, messageProcessor As IMessageProcessor) As INetworkAccessToken
            Dim startAuthRequest As New StartAuthenticationRequest()

            startAuthRequest.SeatInformation = seatInformation
            Dim eSignInVersion As ClientVersionApprovedResponse = CType(messageProcessor.ProcessSync(startAuthRequest), ClientVersionApprovedResponse)

            'Computing hashsums right there and presenting them to server
            Dim authenticationrequest As New AuthenticationRequest()
            'Removing cyclic dependency between Network and Security assemblies.
            authenticationrequest.NetworkAccessToken = eSignInVersion.NetworkAccessToken
            ' The cast requires the preliminary token to be a PreliminaryNetworkAccessToken,
            ' otherwise InvalidCastException is thrown. The database hashsum is built from the
            ' login and password and then combined with that token's salt.
            authenticationrequest.HashedPassword =
             PasswordHashsumCalculationHelper.CalculateNetworkHashsum(PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, seatInformation.Login, password),
                                                                      CType(eSignInVersion.NetworkAccessToken, PreliminaryNetworkAccessToken).AuthenticationSalt)
            Dim authenticatedUserResult As AuthenticationResponse = CType(messageProcessor.ProcessSync(authenticationrequest), AuthenticationResponse)

            Return authenticatedUserResult.NetworkAccessToken
        End Function
        ''' <summary>
        ''' Starts authentication process using information from the seat information provider and ping generating token message processor
        ''' </summary>
        Private Function GetAuthenticationTokenLDAP(seatInformation As SeatInformation, password As String, messageProcessor As IMessageProcessor) As INetworkAccessToken
            Dim startAuthRequest As New StartAuthenticationRequest()

            startAuthRequest.SeatInformation = seatInformation
            Dim eSignInVersion As ClientVersionApprovedResponse = CType(messageProcessor.ProcessSync(startAuthRequest), ClientVersionApprovedResponse)

            ' LDAP Authentication
            Dim ldapAuthenticationRequest As New LDAPAuthenticationRequest()
            ldapAuthenticationRequest.NetworkAccessToken = eSignInVersion.NetworkAccessToken
            Dim info = seatInformation.Login.Split("\"c)
            ldapAuthenticationRequest.UserName = info(1)
            ldapAuthenticationRequest.Password = CALNENIX.Common.Encryption.Encrypt(password)
            ldapAuthenticationRequest.Domain = info(0)
            Dim authenticatedUserResult As AuthenticationResponse = CType(messageProcessor.ProcessSync(ldapAuthenticationRequest), AuthenticationResponse)

            Return authenticatedUserResult.NetworkAccessToken
        End Function
    End Class
End Namespace
#End If
