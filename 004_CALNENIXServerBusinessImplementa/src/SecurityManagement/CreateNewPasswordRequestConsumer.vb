' Stores a new password for request.Login without checking any previous password. It loads the RSA
' key and salt registered under request.KeyID and decrypts the new password hash sum with that
' key. It inserts the hash into PSM_USER_PASSWORD and then into PSM_USER_PASSWORD_HISTORY, each
' insert required to affect exactly one row. Both writes use the same connection, which
' ExecuteQuery closes and reopens around each command. A password-reset audit event and an empty
' response follow only when both inserts succeed.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports CALNENIX.Messaging
Imports CALNENIX.PADSSAuditLogging
Imports CALNENIX.Security
Imports CALNENIX.Server
Imports CALNENIX.Server.BusinessMessages
Imports CALNENIX.Server.BusinessMessages.SecurityManagement
Imports CALNENIX.Server.Implementation

Namespace SecurityManagement

   ''' <summary>
   ''' Class CreateNewPasswordRequestConsumer.
   ''' </summary>
   Public Class CreateNewPasswordRequestConsumer
      Implements ISynchronousMessageProcessor
      ''' <summary>
      ''' Processes the synchronous.
      ''' </summary>
      ''' <param name="message">The message.</param>
      ''' <returns>IMessage.</returns>
      ''' <exception cref="System.ApplicationException">
      ''' Cannot insert password into the user table
      ''' or
      ''' Cannot insert password into the history table
      ''' </exception>
      ''' <exception cref="Exception">Cannot insert password into the table
      ''' or
      ''' Cannot insert password into the history table</exception>
      Public Function ProcessSync(message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
         Dim request As CreateNewPasswordRequest
         Dim response As CreateNewPasswordResponse
         Dim insertPaswdCommand As DbCommand
         Dim historyCmd As DbCommand
         Dim rowsAffected As Integer
         Dim salt As Byte() = Nothing
         ' Kept outside the Try so the Finally can close it even when a later step throws.
         Dim dbConnection As SqlConnection = Nothing

         Try
            request = DirectCast(message, CreateNewPasswordRequest)

            dbConnection = New SqlConnection(
               InstallationDatabase.InstallationInfoHelper.GetDbConnectionString(
                  DirectCast(request.NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation))
            ' The salt loaded with the key is not used afterwards in this method; only the RSA key
            ' is needed, to decrypt the new hash.
            dbConnection.Open()

            Dim RSAService As RSACryptoServiceProvider = PasswordChangingService.CreateRSACryptoServiceProvider()
            ' A KeyID with no registered key fails here, before anything is written.
            PasswordChangingService.FetchRSAAndSaltFromDatabase(dbConnection, request.KeyID, RSAService, salt)

            insertPaswdCommand = dbConnection.CreateCommand()

            insertPaswdCommand.CommandType = CommandType.Text
            ' An INSERT rather than an UPDATE, so it adds a new row for the login. Any rule
            ' against a second password row for the same login is enforced only by the database.
            insertPaswdCommand.CommandText = "INSERT INTO PSM_USER_PASSWORD " +
                                             "(USER_ID, PASSWORD, ADDOPER, ADDDATE, CONCURRENCY_ID) " +
                                             "VALUES (@USER_ID, @PASSWORD, @ADDOPER, @ADDDATE, @CONCURRENCY_ID)"
            ' Decrypt with False means PKCS#1 v1.5 padding. The same ciphertext is decrypted again
            ' for the history row, yielding identical bytes.
            ServerUtilityFunctions.CreateCommandParameter(insertPaswdCommand, DbType.Binary,
                                                          ParameterDirection.Input, "@PASSWORD", 512,
                                                          RSAService.Decrypt(request.NewPasswordHashsumEncrypted,
                                                                             False))
            ' The target user comes from the request, not from the caller's token, while ADDOPER
            ' below records request.LoginUser as the operator.
            ServerUtilityFunctions.CreateCommandParameter(insertPaswdCommand, DbType.String,
                                                          ParameterDirection.Input, "@USER_ID", 512,
                                                          request.Login)
            ServerUtilityFunctions.CreateCommandParameter(insertPaswdCommand, DbType.String,
                                                          ParameterDirection.Input, "@ADDOPER", 512,
                                                          request.LoginUser)
            ' Local time as a fixed 23-character string, for example 2000-01-02T03:04:05.006; the
            ' same format is used for the history row.
            ServerUtilityFunctions.CreateCommandParameter(insertPaswdCommand, DbType.String,
                                                          ParameterDirection.Input, "@ADDDATE", 23,
                                                          DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss.fff"))
            ServerUtilityFunctions.CreateCommandParameter(insertPaswdCommand, DbType.Decimal,
                                                          ParameterDirection.Input, "@CONCURRENCY_ID", 50,
                                                          0D)
            ' Each ExecuteQuery call closes the connection in its Finally, so the history insert
            ' below runs on a reopened connection with no transaction spanning both inserts.
            rowsAffected = ExecuteQuery(insertPaswdCommand, 0)
            ' A count other than 1 throws before the history insert, so no history row is written
            ' for a failed insert.
            If rowsAffected <> 1 Then
               Throw New ApplicationSecurityException(
                     String.Format("The password could not be inserted to the database table.", rowsAffected),
                     Nothing)
            End If


            'Now, let's add the previous password to the history table
            historyCmd = dbConnection.CreateCommand()
            historyCmd.CommandType = CommandType.Text
            ' The row written is the newly decrypted hash, so the history gains the same value
            ' just stored in PSM_USER_PASSWORD.
            historyCmd.CommandText = "INSERT INTO PSM_USER_PASSWORD_HISTORY " +
                                     "(USER_ID, PASSWORD, ADDOPER, ADDDATE, CONCURRENCY_ID) " +
                                     "VALUES (@USER_ID, @PASSWORD, @ADDOPER, @ADDDATE, @CONCURRENCY_ID)"
            ServerUtilityFunctions.CreateCommandParameter(historyCmd, DbType.Binary,
                                                          ParameterDirection.Input, "@PASSWORD", 512,
                                                          RSAService.Decrypt(request.NewPasswordHashsumEncrypted,
                                                                             False))
            ServerUtilityFunctions.CreateCommandParameter(historyCmd, DbType.String,
                                                          ParameterDirection.Input, "@USER_ID", 512,
                                                          request.Login)
            ServerUtilityFunctions.CreateCommandParameter(historyCmd, DbType.String,
                                                          ParameterDirection.Input, "@ADDOPER", 512,
                                                          request.LoginUser)
            ServerUtilityFunctions.CreateCommandParameter(historyCmd, DbType.String,
                                                          ParameterDirection.Input, "@ADDDATE", 23,
                                                          DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss.fff"))
            ServerUtilityFunctions.CreateCommandParameter(historyCmd, DbType.Decimal,
                                                          ParameterDirection.Input, "@CONCURRENCY_ID", 50,
                                                          0D)
            rowsAffected = ExecuteQuery(historyCmd, 0)
            ' If this throws, the password row inserted above stays, because nothing in this
            ' method removes it.
            If rowsAffected <> 1 Then
               Throw New ApplicationSecurityException(
                     "The password history record could not be inserted to the database table.",
                     Nothing)
            End If

         Finally
            ' Runs whether the inserts succeeded or threw; the extra Close after ExecuteQuery's
            ' own Close does nothing harmful.
            If dbConnection IsNot Nothing Then
               dbConnection.Close()
            End If
            dbConnection = Nothing
         End Try

         ' After the Try, so it runs only when neither insert threw; an exception skips the log
         ' and propagates.
         PADSSAuditLoggingService.LogPasswordResetEvent(DirectCast(request.NetworkAccessToken,
                                                                    Security.Network.IMilerelUserToken).SeatInformation,
                                                        request.Login)

         response = New CreateNewPasswordResponse()

         Return response
      End Function

      ''' <summary>
      ''' creates an SQL command based on a DbCommand
      ''' </summary>
      ''' <param name="CommandToExec"></param>
      ''' <param name="Retries"></param>
      ''' <remarks></remarks>
      Private Function ExecuteQuery(CommandToExec As DbCommand, ByVal Retries As Integer) As Integer
         ' Runs the command and returns ExecuteNonQuery's affected-row count. For SqlException
         ' numbers 10054 and 233 it calls itself again, up to three times.
         Dim RowsAffected As Integer

         Try
            ' Reopens a connection that an earlier call's Finally closed; a command with no
            ' connection skips this step.
            If Not (CommandToExec.Connection Is Nothing) AndAlso CommandToExec.Connection.State <> ConnectionState.Open Then
               CommandToExec.Connection.Open()
            End If


            RowsAffected = CommandToExec.ExecuteNonQuery
         Catch e As SqlException
            If e.Number = 10054 OrElse e.Number = 233 Then
               ' With an initial Retries of 0, the nested calls receive 1, 2 and 3, and the one
               ' with 3 rethrows: at most four attempts.
               If Retries < 3 Then
                  Retries = Retries + 1
                  RowsAffected = ExecuteQuery(CommandToExec, Retries)
               Else
                  Throw
               End If
            Else
               ' Any other SqlException number, and every non-SQL exception, leaves at once
               ' without a retry.
               Throw
            End If
         Finally
            ' Runs at every nesting level, so the connection is closed whenever this method exits.
            If Not CommandToExec.Connection Is Nothing Then
               CommandToExec.Connection.Close()
            End If
         End Try

         Return RowsAffected
      End Function
   End Class

End Namespace
