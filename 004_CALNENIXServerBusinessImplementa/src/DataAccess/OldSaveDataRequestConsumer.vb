' Runs a batch of SQL write statements from a save request inside one read-committed transaction,
' and reports a per-statement outcome table back to the caller. The public ProcessSync enters a
' private overload with a retry count of zero. That overload reads the trace-logging setting,
' opens a connection for the caller's seat, executes each statement in order, and commits only if
' every statement succeeded. CanCheckConcurrency decides when a zero-row update or delete counts
' as a concurrency conflict, and CreateResultsDataset builds the table that the outcomes are
' written into. Timing counters are kept in one shared instance.
Imports CALNENIX.Server.DataAccess.SQLObjects
Imports CALNENIX.Interfaces
Imports System.Data.SqlClient
Imports CALNENIX.Common
Imports CALNENIX.Server.Performance
Imports CALNENIX.Server.Performance.Monitoring
Imports CALNENIX.Server.BusinessMessages

Namespace DataAccess

    ''' <summary>
    ''' Processes an OldSaveDataRequest message
    ''' </summary>
    Public Class OldSaveDataRequestConsumer
        Implements Messaging.ISynchronousMessageProcessor

        ' local resultset tablename
        Private Const C_RESULTSET_TABLENAME As String = "Results"

        ''' <summary>
        ''' Query execution performance counters
        ''' </summary>
        Private Shared _QueryPerfMonCounters As QueryExecutionPerformanceMonitors

        ''' <summary>
        ''' Gets the instance of the query execution performance monitoring counters
        ''' </summary>
        Protected ReadOnly Property QueryPerfMonCounters As QueryExecutionPerformanceMonitors
            Get
                ' The counters are created on first access and then reused, so every instance of
                ' this consumer feeds the same counters.
                If _QueryPerfMonCounters Is Nothing Then
                    _QueryPerfMonCounters = New QueryExecutionPerformanceMonitors
                End If
                Return _QueryPerfMonCounters
            End Get
        End Property

        ''' <summary>
        ''' Application event source name to log exception
        ''' </summary>
        Private Const C_EVENT_VIEWER_SOURCE_NAME As String = "Milerel Data Access Components"

        ''' <summary>
        ''' Processes the save data request message (Synchronous mode)
        ''' </summary>
        ''' <param name="message"></param>
        ''' <returns></returns>
        Public Function ProcessSync(ByVal message As Messaging.IMessage) As Messaging.IMessage Implements Messaging.ISynchronousMessageProcessor.ProcessSync
            ' This is the entry point for callers; it starts with zero retries so the private
            ' overload can allow up to three reconnect retries.
            Return ProcessSync(message, 0)
        End Function

        ''' <summary>
        ''' Processes an OldSaveDataRequest message
        ''' </summary>
        ''' <param name="message"></param>
        ''' <param name="Retries"></param>
        ''' <returns></returns>
        Private Function ProcessSync(ByVal message As Messaging.IMessage, ByVal Retries As Integer) As Messaging.IMessage

            Dim QueryRequest As BusinessMessages.DataAccess.OldSaveDataRequest
            Dim SaveRequest As Interfaces.IRequestSet
            Dim Results As DataSet = Nothing
            Dim Result As DataRow
            Dim StartTime As DateTime
            Dim EndTime As DateTime
            Dim OldSaveResponse As BusinessMessages.DataAccess.OldSaveDataResponse = Nothing
            Dim SqlCommand As SqlCommand = Nothing
            Dim SqlConnection As SqlClient.SqlConnection = Nothing
            Dim RowsAffected As Integer
            Dim ResponseMessage As Messaging.IMessage
            Dim LoggingSetting As String
            Dim LogSQLTraceOnError As Boolean
            Dim ResponseSet As IResultSet
            Dim Transaction As IDbTransaction

            Try
                ' Any failure reading the setting falls through to the Catch and leaves trace
                ' logging off.
                LoggingSetting = ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Diagnostics.LogSQLTraceOnError")
                If String.IsNullOrEmpty(LoggingSetting) Then
                    LogSQLTraceOnError = False
                Else
                    ' Only the text "true", in any letter case, enables logging; empty, missing or
                    ' other values all disable it.
                    If LoggingSetting.ToLower = "true" Then
                        LogSQLTraceOnError = True
                    Else
                        LogSQLTraceOnError = False
                    End If
                End If
            Catch ex As Exception
                LogSQLTraceOnError = False
            End Try

            ' The message must be an OldSaveDataRequest, because any other type makes DirectCast
            ' throw before a connection is opened.
            QueryRequest = DirectCast(message, BusinessMessages.DataAccess.OldSaveDataRequest)
            SaveRequest = QueryRequest.Request
            ' This stays True until a statement fails, and the transaction Finally uses it to
            ' choose commit or rollback for the whole batch.
            Dim CommitTransaction As Boolean = True

            ' initialize the return from the function 
            OldSaveResponse = Nothing
            ' The table is built fresh on every call, including each retry, so a retried attempt
            ' reports only its own rows.
            Results = CreateResultsDataset()

            ' sequence of the save operations
            Dim SaveIndex As Integer = 0

            ' create a connection to the database and a command object that will be used to execute all 
            ' the queries in the provided request set
            SqlConnection = New SqlClient.SqlConnection(Server.Implementation.InstallationDatabase.InstallationInfoHelper.GetDbConnectionString(CType(DirectCast(QueryRequest, Messaging.Authentication.MessageWithAccessToken).NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation))

            ' open a connection
            SqlConnection.Open()
            ' The connection opened above is closed by the outer Finally whatever happens inside
            ' this block.
            Try
                ' All statements share this one transaction, so a failure in one undoes the
                ' effects of every earlier statement in the batch.
                Transaction = SqlConnection.BeginTransaction(IsolationLevel.ReadCommitted)
                Try
                    ' for each request in the provided request set
                    For Each Request As IRequest In SaveRequest

                        ' take note of the starting time
                        StartTime = Date.Now

                        ' increase save operation counter
                        SaveIndex += 1

                        ' create a blank result entry
                        Result = Results.Tables(C_RESULTSET_TABLENAME).NewRow
                        ' populate with the results of this query
                        Result.Item("Request") = Request.SQL
                        ' The row is added before execution with failure defaults, so a statement
                        ' that throws still appears in the results as unsuccessful.
                        Result.Item("Success") = False
                        Result.Item("RowsAffected") = 0
                        Result.Item("Message") = ""
                        Results.Tables(C_RESULTSET_TABLENAME).Rows.Add(Result)
                        Try

                            ' create a new command for the current command
                            SqlCommand = New SqlCommand(Request.SQL, SqlConnection)

                            ' The timeout is looked up from the trimmed statement text, so leading
                            ' or trailing whitespace does not change which timeout applies.
                            SqlCommand.CommandTimeout = SQLCommandTimeoutManager.GetCommandTimeout(Request.SQL.Trim())

                            ' Log the SQL trace
                            PADSSAuditLogging.PADSSAuditLoggingService.LogSQLEvent(CType(DirectCast(QueryRequest, Messaging.Authentication.MessageWithAccessToken).NetworkAccessToken, Security.Network.IMilerelUserToken).SeatInformation, Request.SQL)

                            ' map the sql command to same transaction object, in this case enlist the command to the
                            ' transaction so that any fault in the transaction could be canceled
                            SqlCommand.Transaction = DirectCast(Transaction, SqlTransaction)

                            ' execute the sql command
                            RowsAffected = SqlCommand.ExecuteNonQuery()

                            ' A new SqlCommand defaults to CommandType.Text, so this catches a
                            ' zero-row UPDATE or DELETE whose WHERE clause tests CONCURRENCY_ID,
                            ' meaning the targeted row no longer matched.
                            If RowsAffected = 0 AndAlso SqlCommand.CommandType = CommandType.Text AndAlso CanCheckConcurrency(SqlCommand.CommandText.ToUpper()) Then
                                Result.Item("Success") = False
                                Result.Item("Message") = ""
                                Result.Item("RowsAffected") = 0
                                ' Marking the batch as failed before throwing makes the
                                ' transaction Finally roll back everything.
                                CommitTransaction = False

                                Try
                                    If LogSQLTraceOnError Then _
                                           Diagnostics.DiagnosticsServices.DiagnosticsLogging.Warn(Diagnostics.DiagnosticsEventCategory.DataAccess, "SQL statement that caused concurrency exception:{0}{1}{0}{2}. ", Environment.NewLine, Request.SQL, "The record you are attempting to update has been changed by someone else since you first retrieved it from the database.  Please refresh the data and make your changes again.")
                                Catch ex As Exception
                                End Try

                                ' This is not a SqlException, so the Catch below skips it. It
                                ' passes through the timing Finally and the outer Catch, and
                                ' reaches the caller after the rollback instead of producing a
                                ' response.
                                Throw New CALNENIX.DataAccess.ConcurrencyException
                            End If

                            ' save operation successful, update the entry in the resultset
                            Result.Item("Success") = True
                            Result.Item("RowsAffected") = RowsAffected

                            ' establish a save point with the name of the sequence of the save operation
                            ' do this only for the sql transaction
                            If TypeOf (Transaction) Is SqlTransaction Then
                                ' Each successful statement gets a savepoint named by its
                                ' position, for example "3" for the third statement.
                                DirectCast(Transaction, SqlTransaction).Save(SaveIndex.ToString())
                            End If

                        Catch ex As SqlException

                            ' if connection error
                            ' retry processing the message
                            If (ex.Number = 10054 OrElse ex.Number = 233) AndAlso Retries < 3 Then

                                ' retry the process
                                OldSaveResponse = DirectCast(ProcessSync(message, Retries + 1), BusinessMessages.DataAccess.OldSaveDataResponse)
                                ' The recursive call opens its own connection and transaction.
                                ' With Retries starting at 0, retries run with 1, 2 and 3, giving
                                ' at most four attempts in total.
                                ResponseMessage = OldSaveResponse

                                ' Returning here still runs both Finally blocks of this attempt,
                                ' and this attempt's results table is discarded in favour of the
                                ' retry's response.
                                Return ResponseMessage

                            ElseIf ex.Number = 10054 OrElse ex.Number = 233 Then
                                Try
                                    If LogSQLTraceOnError Then _
                                           Diagnostics.DiagnosticsServices.DiagnosticsLogging.Warn(Diagnostics.DiagnosticsEventCategory.DataAccess, "SQL statement that could not be executed:{0}{1}{0}{2}. ", Environment.NewLine, Request.SQL, ex.Message)
                                Catch ex2 As Exception
                                End Try

                                ' rethrow exception
                                CommitTransaction = False
                                ' Once the retries are used up, a broken connection is no longer
                                ' retried, and the exception goes to the caller after rollback.
                                Throw
                            End If

                            CommitTransaction = False
                            ' Errors are read in order. Messages of class 16 or below are joined
                            ' into the Message column, but the first error above class 16 rethrows
                            ' the whole exception.
                            For Each SQLError As SqlError In ex.Errors
                                If SQLError.Class <= Convert.ToByte(16) Then
                                    ' This concatenation relies on Message having been initialized
                                    ' to an empty string rather than left null.
                                    Result.Item("Message") = Result.Item("Message") & SQLError.Message & ". "
                                    Result.Item("Success") = False
                                Else
                                    ' rethrow exception
                                    Throw
                                End If
                            Next

                            ' Logging is wrapped so that a failure while logging cannot replace
                            ' the SQL error being handled.
                            Try
                                If LogSQLTraceOnError Then _
                                       Diagnostics.DiagnosticsServices.DiagnosticsLogging.Warn(Diagnostics.DiagnosticsEventCategory.DataAccess, "SQL statement that caused a deadlock situation:{0}{1}{0}{2}. ", Environment.NewLine, Request.SQL, ex.Message)
                            Catch ex2 As Exception
                            End Try

                            ' A deadlock is matched by its server text and replaced with a request
                            ' to save again. The Exit For below leaves later statements unrun and
                            ' without result rows. Because CommitTransaction is False, the batch
                            ' rolls back while the results table is still returned.
                            If Result.Item("Message").ToString.Contains("was deadlocked on lock resources with another process") Then
                                Result.Item("Message") = "Your save did not complete, please save again."
                            End If

                            ' stop processing the remaining requests
                            Exit For
                        Finally

                            ' end query time
                            EndTime = Date.Now
                            ' This runs for every statement, failed or not, and the parse sets
                            ' which of the insert, update or delete flags tested below is on.
                            QueryPerformanceLogging.ParseInsertUpdateDeleteQuery(Request.SQL)


                            If QueryPerformanceLogging.IsInsertQuery Then
                                QueryPerfMonCounters.InsertQueryAverageTimeBase.Increment()
                                ' Elapsed ticks are added while the base counter rises by one, so
                                ' the pair yields an average time per insert.
                                QueryPerfMonCounters.InsertQueryAverageTime.IncrementBy(EndTime.Ticks - StartTime.Ticks)

                                ' Ticks are converted to milliseconds with floating division. For
                                ' example, 25,000,000 ticks is 2,500 ms, which logs a warning if
                                ' the insert threshold is below that.
                                If (EndTime.Ticks - StartTime.Ticks) / TimeSpan.TicksPerMillisecond > QueryPerformanceLogging.LogInsertsLongerThan Then
                                    ' Each statement kind passes its own event code and threshold,
                                    ' and the update and delete branches below mirror this one.
                                    QueryPerformanceLogging.LogQueryPerformanceWarning(DirectCast(message, Messaging.Authentication.MessageWithAccessToken).NetworkAccessToken, 60002, SqlCommand, QueryPerformanceLogging.LogInsertsLongerThan)
                                End If
                            ElseIf QueryPerformanceLogging.IsUpdateQuery Then
                                QueryPerfMonCounters.UpdateQueryAverageTimeBase.Increment()
                                QueryPerfMonCounters.UpdateQueryAverageTime.IncrementBy(EndTime.Ticks - StartTime.Ticks)

                                If (EndTime.Ticks - StartTime.Ticks) / TimeSpan.TicksPerMillisecond > QueryPerformanceLogging.LogUpdatesLongerThan Then
                                    QueryPerformanceLogging.LogQueryPerformanceWarning(DirectCast(message, Messaging.Authentication.MessageWithAccessToken).NetworkAccessToken, 60003, SqlCommand, QueryPerformanceLogging.LogUpdatesLongerThan)
                                End If
                            ElseIf QueryPerformanceLogging.IsDeleteQuery Then
                                QueryPerfMonCounters.DeleteQueryAverageTimeBase.Increment()
                                QueryPerfMonCounters.DeleteQueryAverageTime.IncrementBy(EndTime.Ticks - StartTime.Ticks)

                                If (EndTime.Ticks - StartTime.Ticks) / TimeSpan.TicksPerMillisecond > QueryPerformanceLogging.LogDeletesLongerThan Then
                                    QueryPerformanceLogging.LogQueryPerformanceWarning(DirectCast(message, Messaging.Authentication.MessageWithAccessToken).NetworkAccessToken, 60004, SqlCommand, QueryPerformanceLogging.LogDeletesLongerThan)
                                End If
                            End If
                        End Try
                    Next
                Catch
                    ' any failure leaving the batch aborts the changes
                    CommitTransaction = False
                    ' Any exception leaving the loop, including the concurrency exception and
                    ' rethrown SQL errors, marks the batch for rollback before propagating.
                    Throw
                Finally

                    ' Commit or rollback is skipped when the transaction reports no connection.
                    If Not Transaction.Connection Is Nothing Then
                        If CommitTransaction Then
                            ' commit changes
                            Transaction.Commit()
                        Else
                            ' abort changes
                            Transaction.Rollback()
                        End If
                    End If
                End Try
            Finally

                ' dispose connection object
                If Not SqlConnection Is Nothing Then SqlConnection.Close()
                SqlConnection = Nothing

            End Try
            ' This marks the result rows as unchanged before they are wrapped in the response.
            Results.Tables(C_RESULTSET_TABLENAME).AcceptChanges()

            ResponseSet = Nothing
            ' A response that is already set here came from a retry and is returned as it is.
            If OldSaveResponse Is Nothing Then

                If SaveRequest.Count > 0 Then
                    ' Metadata options are taken from the first request only and applied to the
                    ' whole result set.
                    ResponseSet = Interfaces.GlobalResultSetFactoryContainer.ResultSetFactory.ConstructResultSet(Results, SaveRequest.Item(0).DiscardMetadata, SaveRequest.Item(0).MetadataTableName)
                Else
                    ' With an empty request set no statements ran, and the response carries an
                    ' empty results table with default options.
                    ResponseSet = Interfaces.GlobalResultSetFactoryContainer.ResultSetFactory.ConstructResultSet(Results, False, Nothing)
                End If

                OldSaveResponse = New BusinessMessages.DataAccess.OldSaveDataResponse
                OldSaveResponse.Result = ResponseSet

            End If


            Return OldSaveResponse

        End Function

        ''' <summary>
        ''' returns true if the update or delete statement checks the concurrency id in its where clause
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Overloads Function CanCheckConcurrency(ByVal SQL As String) As Boolean

            ' check the where clause of the update or delete if there is index 
            If SQL.StartsWith("UPDATE") OrElse SQL.StartsWith("DELETE") Then

                ' The caller passes upper-cased text, so these searches ignore the original letter
                ' case. Leading whitespace before UPDATE or DELETE makes the check return False.
                Dim LastWhere As Integer = SQL.LastIndexOf(" WHERE ")
                Dim LastConcurrencyID As Integer = SQL.LastIndexOf("CONCURRENCY_ID")
                ' The last WHERE and the last CONCURRENCY_ID must both be found past position 0,
                ' with the column after the keyword. For "UPDATE T SET A=1 WHERE ID=5 AND
                ' CONCURRENCY_ID=7" the WHERE is at 16 and the column comes later, so the result
                ' is True. For "UPDATE T SET CONCURRENCY_ID=8 WHERE ID=5" the column is at 13,
                ' before the WHERE at 29, so the result is False.
                If LastWhere > 0 AndAlso LastConcurrencyID > 0 AndAlso LastWhere < LastConcurrencyID Then
                    Return True
                End If
            End If

            Return False

        End Function

        ''' <summary>
        ''' Builds the single-table DataSet whose rows record, for each statement, its SQL text,
        ''' success flag, rows affected and error message. ProcessSync writes to these columns by
        ''' name, so renaming one here breaks it.
        ''' </summary>
        Private Function CreateResultsDataset() As DataSet
            Dim saveTable As DataTable
            Dim result As DataSet

            result = New DataSet()
            saveTable = New DataTable(C_RESULTSET_TABLENAME)
            saveTable.Columns.Add("Request", GetType(String))
            saveTable.Columns.Add("Success", GetType(Boolean))
            saveTable.Columns.Add("RowsAffected", GetType(Integer))
            saveTable.Columns.Add("Message", GetType(String))
            result.Tables.Add(saveTable)

            Return result
        End Function

    End Class
End Namespace
