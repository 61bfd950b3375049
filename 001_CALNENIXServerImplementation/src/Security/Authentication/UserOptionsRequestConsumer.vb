' Handles a login-time user options request. It finds the user by network ID or user ID, picks the
' default organization membership, and records a login history row. It then checks the active
' flag, the expiration date and the lockout state before returning language, organization, IDs and
' the history row ID. The history row is first written as unsuccessful and is flipped to
' successful only as the very last step, so any rejection after it is written stays counted as a
' failed attempt. Lockout uses those rows: six recent failures lock the account for 30 minutes,
' and a lock also purges older history. Each helper opens and closes its own SQL connection
' through GetSQLConnection, and the class keeps no fields, so calls share nothing but the
' database.
Option Explicit On
Imports System.Text
Imports CALNENIX.Server.ResourceStorage.Authentication
Imports CALNENIX.Messaging
Imports CALNENIX.Server.ResourceStorage
Imports System.Data.SqlClient
Imports CALNENIX.Security
Imports CALNENIX.Diagnostics

Namespace Security.Authentication


    Public Class UserOptionsRequestConsumer
        Implements ISynchronousMessageProcessor


        ''' <summary>
        ''' The message must be a UserOptionsRequest, or the cast throws before any database work.
        ''' The order of steps matters: look up the user, write a failed history row, validate
        ''' status and lockout, clear any lock, then mark the row successful. Any exception escapes
        ''' to the caller after the Finally block releases the reader and connection.
        ''' </summary>
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync

            Dim request As UserOptionsRequest
            Dim parameter As IDbDataParameter
            Dim command As IDbCommand
            Dim sqlConnection As SqlConnection
            Dim reader As IDataReader
            Dim dbConnectionString As String
            Dim accountExpirationDate As Object
            Dim sActiveFlag As String
            Dim sb As StringBuilder
            Dim userId As String
            request = CType(message, UserOptionsRequest)

            sqlConnection = Nothing
            reader = Nothing
            Dim response As New UserOptionsResponse()
            sb = New StringBuilder()

            Try
                ' The connection string comes from the request's seat information, and every
                ' helper call below reuses it.
                dbConnectionString = CALNENIX.Server.Implementation.InstallationDatabase.InstallationInfoHelper.GetDbConnectionString(request.SeatInformation)


                ' One parameter is compared with both NETWORK_ID and USER_ID, so either form of
                ' login works. The inner join drops users who have no organization membership.
                ' Sorting DEFAULT_FLAG descending puts a 'Y' row ahead of 'N', and TOP 1 then
                ' keeps only the default membership.
                With sb
                    .Append("SELECT TOP 1 puser.USER_ID, puser.NETWORK_ID, puser.LANGUAGE_CODE AS LANGUAGE_CODE, ")
                    .Append("member.ORG_ID as DEFAULT_ORG_ID, ")
                    .Append("member.ORG_UNIT_ID as DEFAULT_ORG_UNIT_ID, ")
                    .Append("puser.ACTIVE_FLAG as ACTIVE_FLAG, ")
                    .Append("puser.ACCOUNT_EXPIRATION_DATE as ACCOUNT_EXPIRATION_DATE ")
                    .Append("FROM PSM_USER puser, PSM_ORGUNIT_MEMBER member ")
                    .Append("WHERE puser.USER_ID=member.USER_ID AND ")
                    .Append(" (puser.NETWORK_ID=@USER_ID OR puser.USER_ID=@USER_ID) ")
                    .Append("order by member.DEFAULT_FLAG desc")
                End With


                sqlConnection = GetSQLConnection(dbConnectionString)
                command = sqlConnection.CreateCommand()
                command.CommandText = sb.ToString()
                parameter = ServerUtilityFunctions.CreateCommandParameter(command, DbType.String, ParameterDirection.Input, "@USER_ID", 256, request.SeatInformation.Login)

                reader = command.ExecuteReader()
                ' With no matching row the failure is logged and rejected before any history row
                ' exists, so unknown logins never count toward a lockout.
                If Not reader.Read() Then
                    DiagnosticsLoggingServices.LogInfo(String.Format("Either User account does not exist or no organizations have been assigned to the account. User ID:{0}", request.SeatInformation.Login), System.Diagnostics.EventLogEntryType.Warning)
                    Throw New InvalidLoginException("Either User account does not exist or no organizations have been assigned to the account.")
                Else
                    response.Language = CType(CType(reader, IDataRecord)("LANGUAGE_CODE"), String)
                    response.OrgId = CType(CType(reader, IDataRecord)("DEFAULT_ORG_ID"), String)
                    response.OrgUnitId = CType(CType(reader, IDataRecord)("DEFAULT_ORG_UNIT_ID"), String)
                    response.UserId = CType(CType(reader, IDataRecord)("USER_ID"), String)
                    ' The expiration date is kept as Object so that a DBNull can still be told
                    ' apart later, after the reader is closed.
                    accountExpirationDate = CType(reader, IDataRecord)("ACCOUNT_EXPIRATION_DATE")
                    sActiveFlag = CType(CType(reader, IDataRecord)("ACTIVE_FLAG"), String)
                    ' The full user ID is kept for the lock checks, while the history insert below
                    ' uses a truncated copy.
                    userId = response.UserId
                    response.NetworkId = CType(reader, IDataRecord)("NETWORK_ID").ToString()
                    ' The reader is closed here because the helpers below each open their own
                    ' connections, and the history ID must be obtained before the status checks.
                    reader.Close()

                    ' The attempt is recorded as unsuccessful before the checks run, so inactive,
                    ' expired or locked rejections all leave an 'N' row that GetFailureAttempts
                    ' will later count. The returned row ID becomes the response's InstanceId and
                    ' is used to exclude this attempt from the failure count.
                    response.InstanceId = CreateLoginHistory(LimitUserId(response.UserId), dbConnectionString, request.SeatInformation.ClientIPAddress, False)
                    ' ToUpper accepts a lowercase 'y' as active. The inactive check wins over the
                    ' expiry check when both apply.
                    If Not sActiveFlag.ToUpper = "Y" Then
                        Throw New InvalidLoginException("User account has been inactivated. Please contact your administrator.")
                    ElseIf Not IsDBNull(accountExpirationDate) AndAlso CDate(accountExpirationDate) < Now Then
                        Throw New InvalidLoginException("User account has been expired. Please contact your administrator.")
                    End If

                    ' IsUserLocked may set the lock itself when this login reaches the failure
                    ' threshold. A plain Exception is thrown here rather than
                    ' InvalidLoginException.
                    If IsUserLocked(userId, dbConnectionString, response.InstanceId) Then
                        Throw New Exception("User account has been locked. Please contact your administrator.")
                    End If

                    ' Once every check passes, any stale lock is cleared. The UPDATE only changes
                    ' rows not already marked 'N'.
                    LockUnlockUser(userId, dbConnectionString, False)
                    ' This runs last, so the history row reads 'Y' only when every earlier step
                    ' succeeded.
                    UpdateSuccessfulLoginStatistics(dbConnectionString, response.InstanceId)

                End If
            Finally
                ' Close errors are swallowed so that Dispose still runs and the original
                ' exception, if any, is what propagates.
                If Not (reader Is Nothing) Then
                    Try
                        reader.Close()
                    Catch ex As Exception
                    End Try
                    reader.Dispose()
                End If
                If Not sqlConnection Is Nothing Then
                    Try
                        sqlConnection.Close()
                    Catch ex As Exception
                    End Try
                    sqlConnection.Dispose()
                End If
            End Try
            Return response
        End Function


        ''' <summary>
        ''' Trims the ID and cuts it to at most 19 characters, giving the form stored in login
        ''' history. For example, "  abcdefghijklmnopqrstu " trims to 21 characters and becomes
        ''' "abcdefghijklmnopqrs". A Nothing argument throws on Trim.
        ''' </summary>
        Private Function LimitUserId(ByVal LoginId As String) As String
            LoginId = LoginId.Trim
            If LoginId.Trim.Length > 19 Then
                LoginId = LoginId.Substring(0, 19)
            End If
            Return LoginId
        End Function

        ''' <summary>
        ''' Inserts one PSM_USER_LOGIN_HISTORY row and returns its new ID. The ID comes first from
        ''' GetNextLoginHistoryID on a separate connection. SuccessFlag defaults to "N" and becomes
        ''' "Y" only when IsSuccess is True. The user ID also fills ADDOPER, and CONCURRENCY_ID
        ''' starts at 0.
        ''' </summary>
        Private Function CreateLoginHistory(ByVal UserID As String, ByVal ConnectionString As String, ByVal ClientIPAddress As String, ByVal IsSuccess As Boolean) As Long
            Dim Parameter As IDbDataParameter
            Dim historyId As Long = 0
            Dim Command As IDbCommand = Nothing
            Dim sqlConnection As SqlConnection = Nothing
            Dim SuccessFlag As String = "N"

            Try

                If IsSuccess Then
                    SuccessFlag = "Y"
                End If
                historyId = GetNextLoginHistoryID(UserID, ConnectionString)

                sqlConnection = GetSQLConnection(ConnectionString)
                Command = sqlConnection.CreateCommand()

                Command.CommandText = "INSERT INTO  PSM_USER_LOGIN_HISTORY (PSM_USER_LOGIN_HISTORY_ID, USER_ID, WORK_STATION_IP_ADDRESS, " + _
                    "LOGIN_TIMESTAMP, SUCCESSFUL_FLAG, ADDOPER, ADDDATE, CONCURRENCY_ID) " + _
                    " VALUES (@PSM_USER_LOGIN_HISTORY_ID, @USER_ID, @WORK_STATION_IP_ADDRESS, " + _
                    "@LOGIN_TIMESTAMP, @SUCCESSFUL_FLAG, @ADDOPER, @ADDDATE, @CONCURRENCY_ID)"

                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.Int64, ParameterDirection.Input, "@PSM_USER_LOGIN_HISTORY_ID", 256, historyId)
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@USER_ID", 256, UserID)
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@WORK_STATION_IP_ADDRESS", 15, ClientIPAddress)
                ' Timestamps are sent as 23-character strings: 4+1+2+1+2+1+2+1+2+1+2+1+3
                ' characters for year through milliseconds, matching the parameter size.
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@LOGIN_TIMESTAMP", 23, System.DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss.fff"))
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@SUCCESSFUL_FLAG", 1, SuccessFlag)
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@ADDOPER", 30, UserID)
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@ADDDATE", 23, System.DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss.fff"))
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.Int64, ParameterDirection.Input, "@CONCURRENCY_ID", 8, 0)
                ' Anything other than exactly one inserted row is logged and raised. The caller
                ' then stops before any status checks.
                If (Command.ExecuteNonQuery <> 1) Then
                    DiagnosticsLoggingServices.LogInfo(String.Format("Unable to create User's Login History Record. User ID:{0} - User Login History ID:{1}", UserID, historyId), System.Diagnostics.EventLogEntryType.Warning)
                    Throw New Exception("Unable to create User's Login History Record.")
                End If
                Return historyId

            Finally

                If Not (Command Is Nothing) Then
                    Command.Dispose()
                    Command = Nothing
                End If
                If Not (sqlConnection Is Nothing) Then
                    sqlConnection.Close()
                    sqlConnection.Dispose()
                End If
            End Try
        End Function
        Private Function GetNextLoginHistoryID(ByVal UserID As String, ByVal ConnectionString As String) As Long

            Dim Parameter As IDbDataParameter
            Dim historyId As Long = 0
            Dim Command As IDbCommand = Nothing
            Dim sqlConnection As SqlConnection = Nothing

            Try
                sqlConnection = GetSQLConnection(ConnectionString)
                Command = sqlConnection.CreateCommand()
                Command.CommandText = "GetNextID"
                Command.CommandType = CommandType.StoredProcedure
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@pstrTable", 30, "PSM_USER_LOGIN_HISTORY")
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@pstrColumn", 30, "PSM_USER_LOGIN_HISTORY_ID")
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@pstrUser", 30, UserID)
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.Int64, ParameterDirection.Output, "@NewId", 8, 0)
                Command.ExecuteNonQuery()
                historyId = CType(Parameter.Value, Long)

                Return historyId

            Finally

                If Not (Command Is Nothing) Then
                    Command.Dispose()
                    Command = Nothing
                End If
                If Not (sqlConnection Is Nothing) Then
                    sqlConnection.Close()
                    sqlConnection.Dispose()
                End If

            End Try
        End Function

        ''' <summary>
        ''' Returns how many recent attempts failed in a row, or 0. The inner query takes at most 6
        ''' newest history rows for the user from the last 30 minutes. It only counts rows after the
        ''' last lockout time (or 1900 if the user was never locked) and skips the current attempt.
        ''' MAX(SUCCESSFUL_FLAG) is 'Y' if any of those rows succeeded, because 'Y' sorts after 'N'.
        ''' For example, six 'N' rows return 6, while five 'N' rows and one 'Y' row return 0.
        ''' </summary>
        Private Function GetFailureAttempts(ByVal UserID As String, ByVal ConnectionString As String, ByVal CurrentLoginHistoryID As Long) As Integer
            Dim Parameter As IDbDataParameter
            Dim Command As IDbCommand = Nothing
            Dim sqlConnection As SqlConnection = Nothing
            Dim datareader As IDataReader = Nothing
            Try
                sqlConnection = GetSQLConnection(ConnectionString)
                Command = sqlConnection.CreateCommand()

                ' The user's PSM_USER row is matched on the full ID, but history rows are matched
                ' on the truncated ID. That truncated form is the one CreateLoginHistory stored.
                Command.CommandText = "SELECT COUNT(*) AS ATTEMPTS, MAX(A.SUCCESSFUL_FLAG) AS SUCCESSFUL_FLAG FROM (" + _
                    String.Format("SELECT TOP {0} ISNULL(SUCCESSFUL_FLAG, 'N') AS SUCCESSFUL_FLAG ", 6) + _
                    "FROM PSM_USER_LOGIN_HISTORY(NOLOCK) LH, PSM_USER(NOLOCK) PU WHERE PU.USER_ID=@USER_ID AND LH.USER_ID=@HISTORY_USER_ID " + _
                    "AND LH.LOGIN_TIMESTAMP > ISNULL(PU.LOCKEDOUT_TIME, '1900-01-01T00:00:00') AND " + _
                    " LH.PSM_USER_LOGIN_HISTORY_ID != @CURRENT_LOGIN_HISTORY_ID AND " + _
                    String.Format("LH.LOGIN_TIMESTAMP > DATEADD(MINUTE, -{0}, GETDATE()) ORDER BY LOGIN_TIMESTAMP DESC ) A ", 30)

                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.Int64, ParameterDirection.Input, "@CURRENT_LOGIN_HISTORY_ID", 512, CurrentLoginHistoryID)

                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@USER_ID", 30, UserID)
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@HISTORY_USER_ID", 30, LimitUserId(UserID))
                datareader = Command.ExecuteReader()

                ' With no qualifying rows, COUNT is 0 and MAX is NULL rather than 'N', so
                ' execution falls through to return 0.
                If datareader.Read Then
                    If CType(datareader, IDataRecord)("SUCCESSFUL_FLAG").ToString = "N" Then
                        ' Returning inside Try still runs the Finally cleanup. TOP 6 caps this
                        ' value at 6.
                        Return CType(datareader, IDataRecord)("ATTEMPTS")
                    End If
                End If


            Finally
                If Not datareader Is Nothing Then
                    Try
                        datareader.Close()
                    Catch ex As Exception
                    End Try
                    datareader.Dispose()
                End If
                If Not (Command Is Nothing) Then
                    Command.Dispose()
                    Command = Nothing
                End If
                If Not (sqlConnection Is Nothing) Then
                    Try
                        sqlConnection.Close()
                    Catch ex As Exception
                    End Try
                    sqlConnection.Dispose()
                End If

            End Try

            Return 0

        End Function
        ''' <summary>
        ''' Lock sets LOCKED_FLAG to 'Y' and stamps LOCKEDOUT_TIME with the current time.
        ''' GetFailureAttempts then ignores every attempt before that time. Unlock sets 'N' only
        ''' where the flag differs from 'N'. Because SQL treats NULL &lt;&gt; 'N' as unknown, a NULL
        ''' flag is left unchanged.
        ''' </summary>
        Private Sub LockUnlockUser(ByVal UserID As String, ByVal ConnectionString As String, ByVal Lock As Boolean)
            Dim Parameter As IDbDataParameter
            Dim Command As IDbCommand = Nothing
            Dim sqlConnection As SqlConnection = Nothing


            Try
                sqlConnection = GetSQLConnection(ConnectionString)
                Command = sqlConnection.CreateCommand()

                If Lock Then
                    Command.CommandText = "UPDATE PSM_USER SET LOCKED_FLAG=@LOCKED_FLAG, LOCKEDOUT_TIME=@LOCKEDOUT_TIME WHERE USER_ID=@USER_ID"

                    Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@LOCKED_FLAG", 1, "Y")
                    Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@LOCKEDOUT_TIME", 23, System.DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss.fff"))
                Else
                    Command.CommandText = "UPDATE PSM_USER SET LOCKED_FLAG=@LOCKED_FLAG WHERE USER_ID=@USER_ID AND LOCKED_FLAG <> @LOCKED_FLAG"
                    Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@LOCKED_FLAG", 1, "N")
                End If

                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@USER_ID", 30, UserID)
                Command.ExecuteNonQuery()
                Command = Nothing

                ' After a lock, history older than 8 days is purged on a separate connection while
                ' this one is still open.
                If Lock Then
                    DeleteHistory(UserID, ConnectionString)
                End If

            Finally
                If Not (Command Is Nothing) Then
                    Command.Dispose()
                    Command = Nothing
                End If
                If Not (sqlConnection Is Nothing) Then
                    sqlConnection.Close()
                    sqlConnection.Dispose()
                    sqlConnection = Nothing
                End If
            End Try


        End Sub

        ''' <summary>
        ''' Returns True when the account is locked or becomes locked now. A 'Y' flag counts only
        ''' within 30 minutes of LOCKEDOUT_TIME: locked at 10:00, a login at 10:20 is refused, while
        ''' one at 10:45 passes and the caller then clears the flag. A missing lockout time defaults
        ''' to one day ago, about 1440 minutes, so a bare 'Y' flag does not block. An unknown user
        ''' returns False.
        ''' </summary>
        Private Function IsUserLocked(ByVal UserID As String, ByVal ConnectionString As String, ByVal CurrentLoginHistoryID As Long) As Boolean
            Dim Parameter As IDbDataParameter
            Dim Command As IDbCommand = Nothing
            Dim sqlConnection As SqlConnection = Nothing
            Dim datareader As IDataReader = Nothing
            Dim failureAttempts As Integer
            Try
                sqlConnection = GetSQLConnection(ConnectionString)
                Command = sqlConnection.CreateCommand()

                Command.CommandText = "SELECT ISNULL(LOCKED_FLAG, 'N') AS LOCKED_FLAG, ISNULL(LOCKEDOUT_TIME, GETDATE()-1) AS LOCKEDOUT_TIME FROM PSM_USER WHERE USER_ID=@USER_ID"
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@USER_ID", 30, UserID)
                datareader = Command.ExecuteReader()
                If datareader.Read Then
                    If CType(datareader, IDataRecord)("LOCKED_FLAG").ToString = "Y" Then

                        Return (Now.Subtract(CType(datareader, IDataRecord)("LOCKEDOUT_TIME")).TotalMinutes < 30)
                    Else
                        ' The reader is closed before GetFailureAttempts runs, though this
                        ' connection stays open until Finally.
                        datareader.Close()
                        failureAttempts = GetFailureAttempts(UserID, ConnectionString, CurrentLoginHistoryID)
                        ' The current attempt is excluded from the count, so six earlier failures
                        ' within 30 minutes lock the account on the seventh try. Since the count
                        ' never exceeds 6, >= 6 acts as = 6.
                        If (failureAttempts >= 6) Then
                            LockUnlockUser(UserID, ConnectionString, True)
                            Return True
                        End If

                    End If
                End If


            Finally
                If Not datareader Is Nothing Then
                    Try
                        datareader.Close()
                    Catch ex As Exception
                    End Try
                    datareader.Dispose()
                End If
                If Not (sqlConnection Is Nothing) Then
                    Try
                        sqlConnection.Close()
                    Catch ex As Exception
                    End Try
                    sqlConnection.Dispose()
                End If
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Deletes the user's login history rows older than 8 days, matched on the ID exactly as
        ''' passed in. It is called only after a lock is set.
        ''' </summary>
        Private Sub DeleteHistory(ByVal UserID As String, ByVal connectionString As String)

            Dim Command As System.Data.Common.DbCommand
            Dim sqlConnection As SqlConnection = Nothing


            Command = Nothing
            Try
                sqlConnection = GetSQLConnection(connectionString)

                Command = sqlConnection.CreateCommand()

                Command.CommandType = CommandType.Text
                Command.CommandText = String.Format("DELETE PSM_USER_LOGIN_HISTORY WHERE USER_ID=@USER_ID AND LOGIN_TIMESTAMP < DATEADD(DAY, -{0}, GETDATE())", 8)
                ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@USER_ID", 30, UserID)

                Command.ExecuteNonQuery()

            Finally
                If Not Command Is Nothing Then
                    Command.Dispose()
                    Command = Nothing
                End If
                If Not sqlConnection Is Nothing Then
                    sqlConnection.Close()
                    sqlConnection.Dispose()
                    sqlConnection = Nothing
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Marks the given history row as successful. ProcessSync calls it only after every status
        ''' and lock check has passed.
        ''' </summary>
        Private Sub UpdateSuccessfulLoginStatistics(ByVal ConnectionString As String, ByVal LoginHistoryID As Long)
            Dim Parameter As IDbDataParameter
            Dim Command As IDbCommand = Nothing
            Dim sqlConnection As SqlConnection = Nothing


            Try
                sqlConnection = GetSQLConnection(ConnectionString)
                Command = sqlConnection.CreateCommand()
                Command.CommandText = "UPDATE PSM_USER_LOGIN_HISTORY SET SUCCESSFUL_FLAG=@SUCCESSFUL_FLAG WHERE PSM_USER_LOGIN_HISTORY_ID=@PSM_USER_LOGIN_HISTORY_ID"

                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.String, ParameterDirection.Input, "@SUCCESSFUL_FLAG", 1, "Y")
                Parameter = ServerUtilityFunctions.CreateCommandParameter(Command, DbType.Int64, ParameterDirection.Input, "@PSM_USER_LOGIN_HISTORY_ID", 8, LoginHistoryID)
                Command.ExecuteNonQuery()
                Command = Nothing

            Finally
                If Not (Command Is Nothing) Then
                    Command.Dispose()
                    Command = Nothing
                End If
                If Not (sqlConnection Is Nothing) Then
                    sqlConnection.Close()
                    sqlConnection.Dispose()
                    sqlConnection = Nothing
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Returns a newly opened connection, and the caller owns it. Each caller closes and
        ''' disposes it in its own Finally block.
        ''' </summary>
        Private Function GetSQLConnection(ByVal ConnectionString As String) As SqlConnection
            Dim connection As New SqlConnection(ConnectionString)
            connection.Open()
            Return connection
        End Function

    End Class
End Namespace
