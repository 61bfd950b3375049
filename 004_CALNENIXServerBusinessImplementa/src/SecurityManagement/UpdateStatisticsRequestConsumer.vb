' Handles a request to update login statistics, using the installation database chosen by the seat
' information in the request's token. When the user-data flag is set, it overwrites the stored
' password value for the login. Otherwise it stamps the logout time on the login-history row whose
' ID is the seat's InstanceId, then deletes that user's other history rows older than eight days.
' Each statement runs through ExecuteQuery, which reopens the shared connection if needed and
' closes it afterwards. The async entry point sends the message to the global dispatcher's
' synchronous processor.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Text
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Asynchronous
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Messaging.ConsumerServices
Imports CALNENIX.Security
Imports CALNENIX.Server.BusinessMessages.SecurityManagement
Imports CALNENIX.Server.Implementation
Imports CALNENIX.Server.Implementation.InstallationDatabase
Imports CALNENIX.Security.Network

Namespace SecurityManagement

    Public Class UpdateStatisticsRequestConsumer
        Implements IMessageProcessor

#Region "Handle incoming messages"
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.IMessageProcessor.ProcessSync

            Dim selectDeletedUserHistoryHandle As DbCommand
            Dim conn As SqlConnection = Nothing
            Dim request As UpdateStatisticsRequest = message
            ' At least one flag must be set. If both are set, only the user-data branch runs and
            ' the logout time is not written.
            If Not request.UpdateLogoutTimeFlag AndAlso Not request.UpdateUserDataFlag Then
                Throw New ApplicationSecurityException("No option is provided to update statistics of user login.")
            End If
            ' The token must implement IMilerelUserToken, or CType throws before any connection is
            ' opened.
            conn = New SqlConnection(InstallationInfoHelper.GetDbConnectionString(CType(request.NetworkAccessToken, IMilerelUserToken).SeatInformation))
            conn.Open()
            Try
                'user data change flag
                If request.UpdateUserDataFlag Then
                    Dim updateHandle As DbCommand = conn.CreateCommand()
                    updateHandle.CommandType = CommandType.Text
                    updateHandle.CommandText = String.Format("UPDATE PSM_USER_PASSWORD SET ENCRYPTED_PASSWORD=@ENCRYPTED_PASSWORD, MODOPER=@USER_ID, MODDATE=GETDATE() WHERE USER_ID=@USER_ID ")
                    ServerUtilityFunctions.CreateCommandParameter(updateHandle, DbType.String, ParameterDirection.Input, "@USER_ID", 30, request.Login)
                    ' A null or empty value is stored as database NULL, not as an empty string.
                    If String.IsNullOrEmpty(request.UserData) Then
                        ServerUtilityFunctions.CreateCommandParameter(updateHandle, DbType.String, ParameterDirection.Input, "@ENCRYPTED_PASSWORD", 250, DBNull.Value)
                    Else
                        ServerUtilityFunctions.CreateCommandParameter(updateHandle, DbType.String, ParameterDirection.Input, "@ENCRYPTED_PASSWORD", 250, request.UserData)
                    End If
                    ' The affected-row count is ignored here, unlike in the logout branch.
                    ExecuteQuery(updateHandle, 0)
                Else
                    Dim updateClauseStringBuilder As New StringBuilder()
                    Dim updateHandle As DbCommand = conn.CreateCommand()
                    updateHandle.CommandType = CommandType.Text
                    ' The builder is still empty at this point, so no separator is added and the
                    ' SET clause holds only the logout column.
                    If updateClauseStringBuilder.Length > 0 Then
                        updateClauseStringBuilder.Append(" , ")
                    End If
                    updateClauseStringBuilder.Append(" LOGOUT_TIMESTAMP=@LOGOUT_TIMESTAMP ")
                    ' The format yields exactly 23 characters (4+1+2+1+2+1+2+1+2+1+2+1+3),
                    ' matching the parameter size. The "T" is copied literally.
                    ServerUtilityFunctions.CreateCommandParameter(updateHandle, DbType.String, ParameterDirection.Input, "@LOGOUT_TIMESTAMP", 23, request.LogoutTime.ToString("yyyy-MM-ddTHH:mm:ss.fff"))

                    ServerUtilityFunctions.CreateCommandParameter(updateHandle, DbType.String, ParameterDirection.Input, "@USER_ID", 30, request.Login)
                    ServerUtilityFunctions.CreateCommandParameter(updateHandle, DbType.Int64, ParameterDirection.Input, "@PSM_USER_LOGIN_HISTORY_ID", 8, ServerUtilityFunctions.FetchSeatInformationFromMessage(message).InstanceId)

                    ' Incrementing CONCURRENCY_ID marks the row as changed for any reader that
                    ' checks it.
                    updateHandle.CommandText = String.Format(" UPDATE PSM_USER_LOGIN_HISTORY SET {0}, MODOPER=@USER_ID, MODDATE=GETDATE(), CONCURRENCY_ID = CONCURRENCY_ID + 1 WHERE PSM_USER_LOGIN_HISTORY_ID = @PSM_USER_LOGIN_HISTORY_ID ", updateClauseStringBuilder.ToString())

                    ' Zero matching rows (no history row for this InstanceId) is treated as
                    ' failure. The Finally block still closes the connection.
                    If ExecuteQuery(updateHandle, 0) <> 1 Then
                        Throw New ApplicationSecurityException("Could not update statistics for this User account.")
                    End If

                    ' ExecuteQuery closed the connection in its Finally block, so this command
                    ' relies on ExecuteQuery reopening it.
                    selectDeletedUserHistoryHandle = conn.CreateCommand()
                    selectDeletedUserHistoryHandle.CommandType = CommandType.Text
                    ' The day count 8 is formatted into the SQL text itself. The current history
                    ' row is kept even if it is older than that.
                    selectDeletedUserHistoryHandle.CommandText = String.Format("DELETE PSM_USER_LOGIN_HISTORY WHERE USER_ID=@USER_ID AND PSM_USER_LOGIN_HISTORY_ID <> @PSM_USER_LOGIN_HISTORY_ID AND LOGIN_TIMESTAMP < DATEADD(DAY, -{0}, GETDATE())", 8)
                    ServerUtilityFunctions.CreateCommandParameter(selectDeletedUserHistoryHandle, DbType.String, ParameterDirection.Input, "@USER_ID", 30, request.Login)
                    ServerUtilityFunctions.CreateCommandParameter(selectDeletedUserHistoryHandle, DbType.Int64, ParameterDirection.Input, "@PSM_USER_LOGIN_HISTORY_ID", 8, ServerUtilityFunctions.FetchSeatInformationFromMessage(message).InstanceId)
                    ExecuteQuery(selectDeletedUserHistoryHandle, 0)
                End If
            Finally
                If conn IsNot Nothing Then
                    conn.Close()
                End If
                conn = Nothing
            End Try
            ' Every path that does not throw returns a success response.
            Return New UpdateStatisticsResponse(True)
        End Function

        ''' <summary>
        ''' Returns ExecuteNonQuery's row count and closes the connection after every attempt. Only
        ''' SqlException numbers 10054 and 233 are retried, by recursion: Retries goes 0→1→2→3, and
        ''' a failure at 3 is rethrown, giving four attempts in total.
        ''' </summary>
        Private Function ExecuteQuery(ByVal CommandToExec As DbCommand, ByVal Retries As Integer) As Integer
            Try
                If Not (CommandToExec.Connection Is Nothing) AndAlso (CommandToExec.Connection.State <> ConnectionState.Open) Then CommandToExec.Connection.Open()
                Return CommandToExec.ExecuteNonQuery()
            Catch e As SqlException
                If e.Number = 10054 OrElse e.Number = 233 Then
                    If (Retries < 3) Then
                        Retries += 1
                        Return ExecuteQuery(CommandToExec, Retries)
                    Else
                        Throw
                    End If
                Else
                    Throw
                End If
            Finally
                If Not (CommandToExec.Connection Is Nothing) Then CommandToExec.Connection.Close()
            End Try
        End Function

        ''' <summary>
        ''' The work runs synchronously on the calling thread through the dispatcher's processor,
        ''' which need not be this instance, before the response is handed to the handler.
        ''' </summary>
        Public Sub ProcessAsync(message As IMessage, responseMessageHandler As IResponseMessageHandler) Implements IMessageProcessor.ProcessAsync
            'create provider object for message
            Dim responseProvider = Dispatching.GlobalMessageDispatchingStrategyContainer.MessageProcessor.ProcessSync(message)

            responseMessageHandler.Process(message, responseProvider)
        End Sub
#End Region
    End Class
End Namespace
