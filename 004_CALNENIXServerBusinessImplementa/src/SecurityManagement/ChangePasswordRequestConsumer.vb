' Changes the calling user's password in two steps on one SQL connection. First it loads the RSA
' key and salt registered under request.KeyID, which InitiatePasswordChangeRequestConsumer stores,
' validates the previous password, and, if requested, checks the new one against password history.
' Then it updates PSM_USER_PASSWORD and appends a row to PSM_USER_PASSWORD_HISTORY, each write
' required to affect exactly one row. ExecuteQuery closes the connection after every command and
' reopens it for the next. An audit event and a success response follow only when both writes
' succeed; otherwise the exception propagates.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports CALNENIX.Messaging
Imports CALNENIX.Server
Imports CALNENIX.Server.BusinessMessages
Imports CALNENIX.Server.BusinessMessages.SecurityManagement
Imports CALNENIX.Server.Implementation
Imports CALNENIX.Server.Implementation.Security.Authentication

Namespace SecurityManagement

   ''' <summary>
   ''' Class ChangePasswordRequestConsumer.
   ''' </summary>
   Public Class ChangePasswordRequestConsumer
      Implements ISynchronousMessageProcessor

      ''' <summary>
      ''' Processes the synchronous.
      ''' </summary>
      ''' <param name="message">The message.</param>
      ''' <returns>IMessage.</returns>
      ''' <exception cref="System.ApplicationException"></exception>
      Public Function ProcessSync(message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
         Dim request As ChangePasswordRequest
         Dim response As ChangePasswordResponse
         Dim rowsAffected As Integer
         Dim credentialsUpdateCmd As DbCommand
         Dim historyInsertCmd As DbCommand
         Dim salt As Byte() = Nothing
         ' Declared outside the Try so the Finally block can close it. It stays Nothing if the
         ' failure happens before construction.
         Dim dbConnection As SqlConnection = Nothing

         Try
            request = DirectCast(message, ChangePasswordRequest)
            dbConnection = New SqlConnection(
                  InstallationDatabase.InstallationInfoHelper.
                     GetDbConnectionString(DirectCast(request.NetworkAccessToken,
                                                      Security.Network.IMilerelUserToken).SeatInformation))
            ' This open serves the key lookup. The UPDATE and INSERT each reopen through
            ' ExecuteQuery, and no transaction groups them, so a failed history insert leaves the
            ' updated password in place.
            dbConnection.Open()

            'Fetch RSA key and salt for pw decoding
            Dim RSAService As RSACryptoServiceProvider = PasswordChangingService.CreateRSACryptoServiceProvider()
            ' Must precede validation: the salt feeds the previous-password check, and RSAService
            ' decrypts the new hash sum in the steps below.
            PasswordChangingService.FetchRSAAndSaltFromDatabase(dbConnection, request.KeyID, RSAService, salt)

            'Decrypt old password and compute its hashsum -- do all the necessary validations
            AuthenticationSecurityServices.ValidateIncomingPassword(
                  DirectCast(request.NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation,
                  salt, request.PreviousPassword)

            ' A limit of zero or less skips the history comparison completely.
            If request.PasswordRepeatLimit > 0 Then
               ' Decrypt with False selects PKCS#1 v1.5 padding rather than OAEP. The same
               ' ciphertext is decrypted again for each parameter below, giving the same bytes
               ' each time.
               AuthenticationSecurityServices.ValidatePreviousPasswords(
                     DirectCast(request.NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation,
                     salt, RSAService.Decrypt(request.NewPasswordHashsumEncrypted, False), request.PasswordRepeatLimit)
            End If


            'Now, need to update credentials in database

            'Create command needed to update credentials
            credentialsUpdateCmd = dbConnection.CreateCommand()
            credentialsUpdateCmd.CommandType = CommandType.Text
            ' Matches on USER_ID only, so the row count tells whether the login had exactly one
            ' stored password.
            credentialsUpdateCmd.CommandText = "UPDATE PSM_USER_PASSWORD " +
                                               "SET Password=@Password WHERE USER_ID = @USER_ID"
            ServerUtilityFunctions.CreateCommandParameter(credentialsUpdateCmd, DbType.Binary,
                                                          ParameterDirection.Input, "@Password", 512,
                                                          RSAService.Decrypt(request.NewPasswordHashsumEncrypted, False))
            ' the password checked above is the token's user's, so it is that user's password that changes
            ServerUtilityFunctions.CreateCommandParameter(credentialsUpdateCmd, DbType.String,
                                                          ParameterDirection.Input, "@USER_ID", 512,
                                                          DirectCast(request.NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation.Login)
            'Execute the query and see how many rows were affected.
            rowsAffected = ExecuteQuery(credentialsUpdateCmd, 0)
            ' Zero rows (no password row for the login) and two or more rows both throw here,
            ' before any history row is written.
            If rowsAffected <> 1 Then
               Throw New Security.ApplicationSecurityException(
                     String.Format("The password change operation has affected {0} rows " +
                                   "while it should affect only 1 row.", rowsAffected),
                     Nothing)
            End If


            'Now, let's add the new password to the history table
            historyInsertCmd = dbConnection.CreateCommand()
            historyInsertCmd.CommandType = CommandType.Text
            ' USER_ID is the token's login, while ADDOPER records request.LoginUser as the
            ' operator.
            historyInsertCmd.CommandText = "INSERT INTO PSM_USER_PASSWORD_HISTORY " +
                                                    "(USER_ID, PASSWORD, ADDOPER, ADDDATE, CONCURRENCY_ID) " +
                                                    "VALUES (@USER_ID, @PASSWORD, @ADDOPER, @ADDDATE, @CONCURRENCY_ID)"
            ServerUtilityFunctions.CreateCommandParameter(historyInsertCmd, DbType.Binary,
                                                          ParameterDirection.Input, "@PASSWORD", 512,
                                                          RSAService.Decrypt(request.NewPasswordHashsumEncrypted, False))
            ServerUtilityFunctions.CreateCommandParameter(historyInsertCmd, DbType.String,
                                                          ParameterDirection.Input, "@USER_ID", 512,
                                                          DirectCast(request.NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation.Login)
            ServerUtilityFunctions.CreateCommandParameter(historyInsertCmd, DbType.String,
                                                          ParameterDirection.Input, "@ADDOPER", 512,
                                                          request.LoginUser)
            ' Sent as local time text of exactly 23 characters: 4+1+2+1+2+1+2+1+2+1+2+1+3, for
            ' example 2000-01-02T03:04:05.006.
            ServerUtilityFunctions.CreateCommandParameter(historyInsertCmd, DbType.String,
                                                          ParameterDirection.Input, "@ADDDATE", 23,
                                                          DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss.fff"))
            ' New history rows always start with a concurrency value of 0.
            ServerUtilityFunctions.CreateCommandParameter(historyInsertCmd, DbType.Decimal,
                                                          ParameterDirection.Input, "@CONCURRENCY_ID", 50,
                                                          0D)
            rowsAffected = ExecuteQuery(historyInsertCmd, 0)
            If rowsAffected <> 1 Then
               Throw New Security.ApplicationSecurityException(
                     "The password history record could not be inserted to the database table.",
                     Nothing)
            End If

            ' Logged with request.Login, although both writes above used the token's login.
            PADSSAuditLogging.PADSSAuditLoggingService.LogPasswordChangeEvent(
               DirectCast(request.NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation,
               request.Login)
            ' Only reached when nothing above threw, so any failure reaches the caller as an
            ' exception, not as a False response.
            response = New ChangePasswordResponse(True)

         Finally
            ' Runs on success and failure alike. ExecuteQuery has usually closed the connection
            ' already, and closing again is harmless.
            If dbConnection IsNot Nothing Then
               dbConnection.Close()
            End If
            dbConnection = Nothing
         End Try

         Return response
      End Function

      ''' <summary>
      ''' creates an SQL command based on a DbCommand
      ''' </summary>
      ''' <param name="CommandToExec"></param>
      ''' <param name="Retries"></param>
      ''' <remarks></remarks>
      Private Function ExecuteQuery(CommandToExec As DbCommand, ByVal Retries As Integer) As Integer
         ' Runs one non-query and returns its affected-row count. Only SqlException numbers 10054
         ' and 233 are retried; every other exception is rethrown at once.
         Dim RowsAffected As Integer
         Try
            ' Needed because the Finally below closes the connection after each call, so the
            ' second command of ProcessSync finds it closed.
            If Not (CommandToExec.Connection Is Nothing) AndAlso CommandToExec.Connection.State <> ConnectionState.Open Then
               CommandToExec.Connection.Open()
            End If


            RowsAffected = CommandToExec.ExecuteNonQuery
         Catch e As SqlException
            ' Retries starts at 0 and the recursion passes 1, 2 and 3. The call holding 3
            ' rethrows, so one command runs at most four times.
            If e.Number = 10054 OrElse e.Number = 233 Then
               If Retries < 3 Then
                  Retries = Retries + 1
                  RowsAffected = ExecuteQuery(CommandToExec, Retries)
               Else
                  Throw
               End If
            Else
               Throw
            End If
         Finally
            ' Also runs in each nested retry, so the connection is always left closed when this
            ' returns or throws.
            If Not CommandToExec.Connection Is Nothing Then
               CommandToExec.Connection.Close()
            End If
         End Try
         Return RowsAffected
      End Function
   End Class

End Namespace
