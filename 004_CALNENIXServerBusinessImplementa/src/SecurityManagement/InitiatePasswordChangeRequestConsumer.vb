' Starts a password change by creating a fresh salt and RSA key pair. It stores the full private
' key as XML with the salt and an expiry time through usp_RegisterPasswordKey. The response
' carries the key ID from the procedure's output parameter, the public key parameters and the
' salt. ChangePasswordRequestConsumer and CreateNewPasswordRequestConsumer later look up that key
' and salt by ID to decrypt the client's encrypted password hash.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports CALNENIX.Diagnostics
Imports CALNENIX.Messaging
Imports CALNENIX.Server.BusinessMessages
Imports CALNENIX.Server.BusinessMessages.SecurityManagement
Imports CALNENIX.Server.Implementation
Imports CALNENIX.Shared.Algorithms

Namespace SecurityManagement

   ''' <summary>
   ''' Class InitiatePasswordChangeRequestConsumer.
   ''' </summary>
   Public Class InitiatePasswordChangeRequestConsumer
      Implements ISynchronousMessageProcessor

      ''' <summary>
      ''' Processes the synchronous.
      ''' </summary>
      ''' <param name="message">The message.</param>
      ''' <returns>IMessage.</returns>
      Public Function ProcessSync(message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
         Dim request As InitiatePasswordChangeRequest
         Dim response As InitiatePasswordChangeResponse
         Dim KeyExpireCmd As DbCommand
         Dim KeyRegisterCmd As DbParameter
         Dim KeyIDArg As DbParameter
         Dim ReturnCodeArg As DbParameter
         Dim dbConnection As SqlConnection = Nothing

         request = DirectCast(message, InitiatePasswordChangeRequest)
         response = New InitiatePasswordChangeResponse

         dbConnection = New SqlConnection(
               InstallationDatabase.InstallationInfoHelper.GetDbConnectionString(DirectCast(request.NetworkAccessToken,
                                                                                            Security.Network.
                                                                                               IMilerelUserToken).SeatInformation))
         dbConnection.Open()


         ' Stored alongside the key and also returned to the client, so both sides use the same
         ' salt for the previous password.
         Dim salt As Byte() = GeneralUtilityFunctions.GenerateSalt()
         Dim RSAService As RSACryptoServiceProvider = PasswordChangingService.CreateRSACryptoServiceProvider()
         ' True includes the private parameters in the XML. That is what lets a later request
         ' decrypt with the stored key, whereas the response below exports only the public half.
         Dim RSAParameters As String = RSAService.ToXmlString(True)
         Try
            KeyExpireCmd = dbConnection.CreateCommand()
            KeyExpireCmd.CommandText = "usp_RegisterPasswordKey"
            KeyExpireCmd.CommandType = CommandType.StoredProcedure


            ' These parameters are created with no value and filled in after all five exist.
            KeyRegisterCmd = ServerUtilityFunctions.CreateCommandParameter(KeyExpireCmd, DbType.String,
                                                                           ParameterDirection.Input, "@PrivateKey",
                                                                           2048, Nothing)
            Dim SaltParam As DbParameter = ServerUtilityFunctions.CreateCommandParameter(KeyExpireCmd, DbType.Binary,
                                                                                       ParameterDirection.Input, "@Salt",
                                                                                       512, Nothing)
            Dim KeyExpireArg As DbParameter = ServerUtilityFunctions.CreateCommandParameter(KeyExpireCmd, DbType.DateTime,
                                                                                            ParameterDirection.Input,
                                                                                            "@ExpirationTime",
                                                                                            8, Nothing)
            ' An output parameter, read after execution to get the ID under which the key was
            ' stored.
            KeyIDArg = ServerUtilityFunctions.CreateCommandParameter(KeyExpireCmd, DbType.Int32,
                                                                     ParameterDirection.Output, "@KeyID", 8, 0)
            ' Captures the stored procedure's return code; any nonzero code is treated as a
            ' failure below.
            ReturnCodeArg = ServerUtilityFunctions.CreateCommandParameter(KeyExpireCmd, DbType.Int32,
                                                                          ParameterDirection.ReturnValue, "@RETURN", 4,
                                                                          Nothing)
            KeyRegisterCmd.Value = RSAParameters
            SaltParam.Value = salt
            Dim ExpirationTimeout As String

            'if no expiration time is specified for the key, we assume the default of 15 minutes
            ExpirationTimeout = ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue(
                  "PasswordChange.Timeout")
            ' The setting is read as milliseconds, so "900000" equals the 15-minute default. A
            ' non-numeric value makes CInt throw, and a value above Int32.MaxValue overflows.
            If Not String.IsNullOrEmpty(ExpirationTimeout) Then
               KeyExpireArg.Value = DateTime.Now + TimeSpan.FromMilliseconds(CInt(ExpirationTimeout))
            Else
               DiagnosticsServices.DiagnosticsLogging.Warn(DiagnosticsEventCategory.ServerFunctionality,
                                                           "Please specify the PasswordChange.Timeout parameter. Otherwise, a 15-minutes expiration time span will be used by default.")
               ' Expiry is computed from the server's local clock, as in the configured branch.
               KeyExpireArg.Value = DateTime.Now + TimeSpan.FromMinutes(15)
            End If

            ' The affected-row count is ignored. ExecuteQuery closes the connection afterwards,
            ' but the output and return values stay readable on the parameters.
            ExecuteQuery(KeyExpireCmd, 0)

            ' Checked before any response field is filled, so a failed registration never hands
            ' out a key ID.
            If CInt(ReturnCodeArg.Value) <> 0 Then
               DiagnosticsServices.DiagnosticsLogging.[Error](DiagnosticsEventCategory.ServerFunctionality, Nothing,
                                                        "RSA key could not be registered for password change operation. Error code: {0}.", CInt(ReturnCodeArg.Value))

               Throw New ApplicationException("An RSA key could not be registered for a password change operation.")
            End If


            response.KeyID = CInt(KeyIDArg.Value)
            ' False exports only the modulus and exponent, so the client can encrypt but not
            ' decrypt.
            response.RSAParameters = RSAService.ExportParameters(False)
            response.SaltForPreviousPassword = salt
         Finally
            ' Closes the connection on success or on any exception thrown inside the Try.
            If (dbConnection IsNot Nothing) Then dbConnection.Close()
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
         ' Executes the command and returns the affected-row count, retrying only SqlException
         ' numbers 10054 and 233.
         Dim RowsAffected As Integer

         Try
            ' Required because the Finally below closes the connection every time, including
            ' inside nested retries.
            If Not (CommandToExec.Connection Is Nothing) AndAlso CommandToExec.Connection.State <> ConnectionState.Open Then
               CommandToExec.Connection.Open()
            End If


            RowsAffected = CommandToExec.ExecuteNonQuery
         Catch e As SqlException
            If e.Number = 10054 OrElse e.Number = 233 Then
               ' Retries of 0 leads to nested calls with 1, 2 and 3; the call with 3 rethrows, for
               ' at most four executions.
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
            ' Always leaves the connection closed, which is why ProcessSync's own Close only
            ' repeats this one.
            If Not CommandToExec.Connection Is Nothing Then
               CommandToExec.Connection.Close()
            End If
         End Try

         Return RowsAffected
      End Function
   End Class

End Namespace
