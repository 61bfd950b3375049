' Checks users' credentials against three sources: a salted hash of the stored database password,
' Windows logon through impersonation, or a bind to an LDAP server configured for the user's
' domain. It also rejects reused passwords by checking the newest password history rows, and marks
' a login history row as unsuccessful. The database helpers open their own SqlConnection from the
' seat's installation connection string and close the reader and connection in Finally blocks.
' Each validation method returns nothing on success and reports failure by throwing, mostly
' InvalidLoginException or InvalidPasswordException.
Imports CALNENIX.Security.Network

Namespace Security.Authentication
    Public NotInheritable Class AuthenticationSecurityServices


        ''' <summary>
        ''' Result code that LdapException reports when a bind is rejected for bad credentials;
        ''' ValidateLDAPUser handles only this code specially.
        ''' </summary>
        Private Const ldapErrorInvalidCredentials As Integer = 49
        ''' <summary>
        ''' Returns the stored password bytes for the seat's login. It throws InvalidLoginException
        ''' when no row exists and ApplicationSecurityException when the column is NULL.
        ''' </summary>
        Private Shared Function FetchUserPassword(ByVal seatInformation As CALNENIX.Security.Network.SeatInformation) As Byte()
            Dim dbConnectionString As String = Implementation.InstallationDatabase.InstallationInfoHelper.GetDbConnectionString(seatInformation)
            Dim reader As IDataReader = Nothing
            Dim conn As System.Data.SqlClient.SqlConnection = New System.Data.SqlClient.SqlConnection(dbConnectionString)
            Try
                conn.Open()
                Dim cmd As IDbCommand = conn.CreateCommand()
                cmd.CommandText = "SELECT PASSWORD FROM PSM_USER_PASSWORD WHERE USER_ID=@USER_ID"
                Dim pUserId As IDbDataParameter = ServerUtilityFunctions.CreateCommandParameter(cmd, DbType.String, ParameterDirection.Input, "@USER_ID", 256, seatInformation.Login)
                reader = cmd.ExecuteReader()
                If (Not reader.Read()) Then
                    Throw New CALNENIX.Security.InvalidLoginException("User account does not have corresponding Password record.")
                End If
                Dim fieldValue As Object = reader("Password")
                ' A NULL column is read as DBNull rather than a byte array, so this type test also
                ' catches missing passwords.
                If (fieldValue.GetType() IsNot GetType(Byte())) Then
                    Throw New CALNENIX.Security.ApplicationSecurityException("No Password (NULL) has been specified for this User account.")
                End If
                Return (CType(fieldValue, Byte()))
            Finally
                ' The reader is closed before its connection. Both are closed whether the read
                ' succeeds or throws.
                If ((reader IsNot Nothing) AndAlso (Not reader.IsClosed())) Then
                    reader.Close()
                End If
                If (conn IsNot Nothing) Then
                    conn.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Returns up to previousPasswordsNumber history values, newest first by history ID. For
        ''' example, 3 returns the three highest-ID rows for the login.
        ''' </summary>
        Private Shared Function FetchPreviousPasswords(ByVal seatInformation As CALNENIX.Security.Network.SeatInformation, ByVal previousPasswordsNumber As Integer) As System.Collections.ArrayList
            Dim dbConnectionString As String = Implementation.InstallationDatabase.InstallationInfoHelper.GetDbConnectionString(seatInformation)
            Dim reader As IDataReader = Nothing
            Dim conn As System.Data.SqlClient.SqlConnection = New System.Data.SqlClient.SqlConnection(dbConnectionString)
            Try
                conn.Open()

                Dim cmd As IDbCommand = conn.CreateCommand()
                Dim strSQL As String = String.Format("SELECT TOP {0} PSM_USER_PASSWORD_HISTORY.Password FROM PSM_USER_PASSWORD_HISTORY WHERE PSM_USER_PASSWORD_HISTORY.USER_ID=@USER_ID ORDER BY PSM_USER_PASSWORD_HISTORY_ID DESC ", previousPasswordsNumber)
                cmd.CommandText = strSQL
                Dim pUserId As IDbDataParameter = ServerUtilityFunctions.CreateCommandParameter(cmd, DbType.String, ParameterDirection.Input, "@USER_ID", 256, seatInformation.Login)
                reader = cmd.ExecuteReader()
                ' A user with no history rows gets an empty list.
                Dim residList As System.Collections.ArrayList = New Collections.ArrayList()
                While (reader.Read())
                    ' Values are stored unchanged, so DBNull entries can appear;
                    ' ValidatePreviousPasswords skips anything that is not a byte array.
                    residList.Add(reader("Password"))
                End While

                Return (residList)
            Finally
                If ((reader IsNot Nothing) AndAlso (Not reader.IsClosed())) Then
                    reader.Close()
                End If
                If (conn IsNot Nothing) Then
                    conn.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' The stored value is never compared directly. It is combined with the per-attempt salt,
        ''' and the caller's hash must equal that result, so the client has to apply the same
        ''' calculation to its own copy with the same salt.
        ''' </summary>
        Public Shared Sub ValidateIncomingPassword(ByVal seatInformation As CALNENIX.Security.Network.SeatInformation, ByVal authenticationSalt As Byte(), ByVal incomingPassswordHashsum As Byte())
            Dim currentPassswordHashsum As Byte() = FetchUserPassword(seatInformation)
            Dim expectedPassswordHashsum As Byte() = CALNENIX.Security.PasswordHashsumCalculationHelper.CalculateNetworkHashsum(currentPassswordHashsum, authenticationSalt)

            If (Not CALNENIX.Shared.Algorithms.GeneralUtilityFunctions.CompareByteBuffers(expectedPassswordHashsum, incomingPassswordHashsum)) Then
                Throw New CALNENIX.Security.InvalidPasswordException("Password appears to be incorrect.")
            End If
        End Sub

        ''' <summary>
        ''' Throws a plain Exception if newPassswordHashsum exactly matches any of the last
        ''' previousPasswordNumber history entries. With no history rows the loop does not run and
        ''' the password is accepted.
        ''' </summary>
        Public Shared Sub ValidatePreviousPasswords(ByVal seatInformation As CALNENIX.Security.Network.SeatInformation, ByVal authenticationSalt As Byte(), ByVal newPassswordHashsum As Byte(), ByVal previousPasswordNumber As Integer)
            Dim residList As System.Collections.ArrayList = FetchPreviousPasswords(seatInformation, previousPasswordNumber)

            For i As Integer = 0 To residList.Count - 1
                Dim fieldValue As Object = residList(i)
                ' The new hash is compared byte for byte with the raw stored history values, not
                ' with a salted form, so it must be in the same form as those rows.
                If (fieldValue.GetType() Is GetType(Byte()) AndAlso CALNENIX.Shared.Algorithms.GeneralUtilityFunctions. _
                           CompareByteBuffers(CType(fieldValue, Byte()), newPassswordHashsum)) Then
                    Throw New Exception(String.Format("New Password cannot be same as previous {0} Passwords.", previousPasswordNumber))
                End If
            Next

        End Sub

        ''' <summary>
        ''' The logon succeeds when impersonation can be started. The context is undone at once, so
        ''' the caller's identity stays unchanged.
        ''' </summary>
        Public Shared Sub ValidateActiveDirectoryUser(userName As String, password As String)
            Dim domain As String = userName.Split(CChar("\"))(0)
            Try
                Dim impersonationContext As System.Security.Principal.WindowsImpersonationContext = WindowsSecurityIntegration.LogonUtility.ImpersonateUser(userName, password)
                impersonationContext.Undo()
            Catch ex As Exception
                ' Every failure, including one from Undo, becomes the same InvalidLoginException,
                ' and the original exception is dropped.
                Throw New CALNENIX.Security.InvalidLoginException("Network Credentials appears to be incorrect.")
            End Try
        End Sub

        ''' <summary>
        ''' Sets SUCCESSFUL_FLAG to 'N' on the login history row whose ID is the seat's InstanceId.
        ''' Database errors propagate to the caller after the connection is closed.
        ''' </summary>
        Public Shared Sub UpdateUnSuccessfulLoginStatistics(ByVal seatInformation As CALNENIX.Security.Network.SeatInformation)
            Dim conn As System.Data.SqlClient.SqlConnection = Nothing
            Try
                Dim strDbConnectionString As String = Implementation.InstallationDatabase.InstallationInfoHelper.GetDbConnectionString(seatInformation)
                conn = New System.Data.SqlClient.SqlConnection(strDbConnectionString)
                conn.Open()
                Dim cmd As IDbCommand = conn.CreateCommand()
                cmd.CommandText = "UPDATE PSM_USER_LOGIN_HISTORY SET SUCCESSFUL_FLAG=@SUCCESSFUL_FLAG WHERE PSM_USER_LOGIN_HISTORY_ID=@PSM_USER_LOGIN_HISTORY_ID"

                Dim pLoginStatus As IDbDataParameter = ServerUtilityFunctions.CreateCommandParameter(cmd, DbType.String, ParameterDirection.Input, "@SUCCESSFUL_FLAG", 1, "N")
                ' The returned parameter references are not used again; the statement depends on
                ' both parameters being present on cmd when it runs.
                pLoginStatus = ServerUtilityFunctions.CreateCommandParameter(cmd, DbType.Int64, ParameterDirection.Input, "@PSM_USER_LOGIN_HISTORY_ID", 8, seatInformation.InstanceId)

                cmd.ExecuteNonQuery()
                cmd = Nothing
            Finally
                If conn IsNot Nothing Then
                    conn.Close()
                End If
            End Try

        End Sub


        Public Shared Sub ValidateLDAPUser(ByVal UserId As String, ByVal Password As String, ByVal Domain As String)
            ' Declared outside the Try so the LdapException handler can read it; it stays False if
            ' the failure happens before the server is found.
            Dim isActiveDirectory As Boolean


            Try

                ' A domain with no configured server is rejected. Because that throw is inside the
                ' Try, the general handler below turns it into an InvalidLoginException with the
                ' same message.
                Dim ldapServer As CALNENIX.Security.LDAPIntegration.LDAPServer = CALNENIX.Security.LDAPIntegration.LDAPHelper.GetLDAPServer(Domain)
                If ldapServer IsNot Nothing Then

                    isActiveDirectory = ldapServer.IsActiveDirectory
                    Using nc As New System.DirectoryServices.Protocols.LdapConnection(New System.DirectoryServices.Protocols.LdapDirectoryIdentifier(ldapServer.ServerName, ldapServer.Port))
                    If ldapServer.UseSecureLDAP Then
                        nc.SessionOptions.SecureSocketLayer = True
                    End If
                    If ldapServer.UseBasicAuth Then
                        nc.AuthType = System.DirectoryServices.Protocols.AuthType.Basic
                    Else
                        nc.AuthType = System.DirectoryServices.Protocols.AuthType.Negotiate
                    End If
                    ' A version of zero or less leaves the library's default protocol version.
                    If ldapServer.LDAPVersion > 0 Then
                        nc.SessionOptions.ProtocolVersion = ldapServer.LDAPVersion
                    End If
                    ' The incoming password is encrypted and is decrypted only here. An empty
                    ' result fails the same way as a missing server, ending as
                    ' InvalidLoginException.
                    Password = CALNENIX.Common.Encryption.Decrypt(Password)
                    If String.IsNullOrEmpty(Password) Then
                        Throw New CALNENIX.Security.InvalidPasswordException("Password appears to be incorrect.")
                    End If
                    ' Active Directory credentials carry the domain; other servers get only the
                    ' user ID and password.
                    If ldapServer.IsActiveDirectory Then
                        nc.Credential = New Net.NetworkCredential(UserId, Password, Domain)
                    Else
                        nc.Credential = New Net.NetworkCredential(UserId, Password)
                    End If
                    ' Bind is the actual check: it returns on success and throws LdapException if
                    ' the server rejects the credentials. Using disposes the connection either
                    ' way.
                    nc.Bind()
                    End Using
                Else
                    Throw New CALNENIX.Security.InvalidPasswordException(String.Format("LDAP server not configured for domain {0}.", Domain))
                End If
            Catch ex As DirectoryServices.Protocols.LdapException
                ' For rejected credentials the server's message is turned into a description. With
                ' no description the caller gets InvalidPasswordException; otherwise
                ' InvalidLoginException, with an extra note for Active Directory.
                If ex.ErrorCode.Equals(ldapErrorInvalidCredentials) Then
                    Dim errorDescription As Object = CALNENIX.Security.LDAPIntegration.LDAPHelper.GetErrorDescription(ex.ServerErrorMessage, isActiveDirectory)
                    If String.IsNullOrEmpty(CStr(errorDescription)) Then
                        Throw New CALNENIX.Security.InvalidPasswordException("Password appears to be incorrect.")
                    Else
                        If isActiveDirectory Then
                            errorDescription &= " Please contact your network administrator."
                        End If
                        Throw New CALNENIX.Security.InvalidLoginException(CStr(errorDescription))
                    End If
                Else
                    ' Other LDAP result codes keep the library message but change the exception
                    ' type. Exceptions thrown inside these Catch blocks are not caught again by
                    ' the handler below.
                    Throw New CALNENIX.Security.InvalidLoginException(ex.Message)
                End If
            Catch ex As Exception
                Throw New CALNENIX.Security.InvalidLoginException(ex.Message)
            End Try

        End Sub


    End Class
End Namespace
