' Runs query requests against one SQL Server connection for an access token, inside a single
' transaction context that ends on Commit, Rollback or Dispose. Each Execute opens or reuses the
' connection, runs the environment-settings script, sends each request through
' ExecuteWithErrorProcessing, ExecuteQuery_Internal and JustExecute, then runs the reset script
' and releases the connection, committing or rolling back when autocommit is asked for.
' JustExecute chooses the isolation level, builds the SQL parameters, picks how the command runs
' (stored procedure, insert/update/delete, other non-query, or select) and updates the performance
' counters and slow-query warnings. SQL errors below severity 17 come back as validation messages
' in the result, and every other failure is thrown as SqlQueryFailedException. The performance
' counters and the parameter-table schema are shared by all instances.
Imports CALNENIX.Common
Imports CALNENIX.CommunicationLayer.Interfaces
Imports CALNENIX.Diagnostics
Imports CALNENIX.Performance
Imports CALNENIX.Security
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.DataAccess.Exceptions
Imports CALNENIX.Server.DataAccess.SQLObjects.Options
Imports CALNENIX.Server.DataAccess.SQLObjects.Transactioning
Imports CALNENIX.Server.Performance.Monitoring
Imports CALNENIX.SqlObjects

Namespace Server.DataAccess.SQLObjects

    ''' <summary>
    '''  Class that implements the Sql Context. 
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
        Friend Class SqlContext
        Inherits MarshalByRefObject
        Implements ISqlContext

#Region "Constants"

        Private Const C_EVENT_VIEWER_SOURCE_NAME As String = "Contoso Data Access Components"

#End Region

#Region "Member Variables"

        ''' <summary>
        ''' Counts the retries JustExecute has made after network errors 10054 or 233. It is capped
        ''' at 3 and set back to 0 when a retried call returns without throwing.
        ''' </summary>
        Private _Retries As Int32
        Private _AccessToken As IAccessToken
        ''' <summary>
        ''' Created once in the constructor. Its SqlTransaction is attached to every command this
        ''' context runs, and while it exists ReleaseConnection keeps the connection open between
        ''' Execute calls.
        ''' </summary>
        Private _TransactionContext As SqlTransactionContext
        ''' <summary>
        ''' Set by Commit and Rollback as well as by Dispose. Once it is True, Execute and Commit
        ''' throw ObjectDisposedException and Rollback returns without doing anything, so a context
        ''' serves only one unit of work.
        ''' </summary>
        Private _IsDisposed As Boolean = False
        ''' <summary>
        ''' Stays Nothing until the first ObtainConnection. ReleaseConnection closes it and sets it
        ''' back to Nothing unless a live transaction still needs it.
        ''' </summary>
        Private _Connection As SqlClient.SqlConnection
        ''' <summary>
        ''' Collects the reset script from each ApplyEnvironmentSettings call.
        ''' ResetEnvironmentSettings runs the script and then empties it.
        ''' </summary>
        Private _ResetScript As String = String.Empty
        Private _EnvironmentSettings As EnvironmentSettings

#End Region

#Region "Shared Members"

        ''' <summary>
        ''' A schema template that is built once per process under the lock below. Callers only get
        ''' clones through StoredProcedureResultDataTable, so rows are never added to the template
        ''' itself.
        ''' </summary>
        Private Shared _StoredProcedureResultDataTable As DataTable
        Private Shared ReadOnly _StoredProcedureResultDataTableLock As New Object
        ''' <summary>
        ''' Shared by every context and created on first use by the QueryPerfMonCounters property.
        ''' </summary>
        Private Shared _QueryPerfMonCounters As QueryExecutionPerformanceMonitors

#End Region

#Region "Constructors"

        ''' <summary>
        '''  Create a new Sql Context.
        ''' </summary>
        ''' <param name="accessToken"></param>
        ''' <remarks></remarks>
        Friend Sub New(ByVal accessToken As IAccessToken, ByVal environmentSettings As EnvironmentSettings, ByVal transactionIsolationLevel As IsolationLevel)
            _AccessToken = accessToken
            _Retries = 0
            'If environmentSettings is nothing, then create an empty one so that the merge logic works properly
            If environmentSettings Is Nothing Then
                environmentSettings = New EnvironmentSettings
            End If
            ' The process defaults are merged with the caller's settings (or with the empty object
            ' made above). This merged copy is what ApplyEnvironmentSettings turns into SQL.
            _EnvironmentSettings = New EnvironmentSettings(QueryDataAccessServices.DefaultEnvironmentSettings, environmentSettings)
            ' No connection is opened here. ObtainConnection opens it on the first Execute and
            ' sets the requested isolation level on it.
            _TransactionContext = New SqlTransactionContext(transactionIsolationLevel)
        End Sub

#End Region


#Region "Concrete Functions"

        ''' <summary>
        '''  Ensure that the Query Perf Mon Counter Object is instantiated.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Protected ReadOnly Property QueryPerfMonCounters() As QueryExecutionPerformanceMonitors
            Get
                ' Lazy creation, so the counters object is only built once a query is actually
                ' timed.
                If (_QueryPerfMonCounters Is Nothing) Then
                    _QueryPerfMonCounters = New QueryExecutionPerformanceMonitors
                End If
                Return _QueryPerfMonCounters
            End Get
        End Property

#End Region


#Region "Interface Implementation - ISqlContext"

        ''' <summary>
        '''  Execute the specified query against the current Sql Context.
        ''' </summary>
        ''' <param name="queryRequest"></param>
        ''' <returns>
        '''  Returns the result of the query execution.
        ''' </returns>
        ''' <remarks></remarks>
        Public Function Execute(ByVal queryRequest As IQueryRequest, Optional ByVal autocommit As Boolean = False) As IQueryResult Implements ISqlContext.Execute

            ' Starts as Nothing so that, if ExecuteWithErrorProcessing throws, the Finally block
            ' below sees no result and rolls back under autocommit.
            Dim resultItem As IQueryResult = Nothing
            If (Me.IsDisposed) Then Throw New ObjectDisposedException("SqlContext")
            ' The connection is opened outside both Try blocks. If opening fails, the exception
            ' escapes without running the reset script, a commit or rollback, or
            ' ReleaseConnection.
            ObtainConnection()
            Try
                Try
                    'Apply the Environment Settings
                    ApplyEnvironmentSettings()
                    resultItem = ExecuteWithErrorProcessing(queryRequest)
                    Return resultItem
                Finally
                    'Reset the environment settings
                    ResetEnvironmentSettings()
                    ' Autocommit only acts when the context has an isolation level other than
                    ' Unspecified. A result with Success = False leads to Rollback, just as an
                    ' exception does. Either call marks the context disposed, so the next Execute
                    ' on it throws.
                    If autocommit And TransactionContext.TransactionIsolationLevel <> IsolationLevel.Unspecified Then
                        If resultItem IsNot Nothing AndAlso resultItem.Success Then
                            Commit()
                        Else
                            Rollback()
                        End If
                    End If
                End Try
            Finally
                ' After an autocommit Commit or Rollback the connection is already released, so
                ' this call does nothing. Without autocommit, the connection stays open while a
                ' transaction is pending.
                ReleaseConnection()
            End Try

        End Function

        ''' <summary>
        '''  Execute the specified query against the current Sql Context.
        ''' </summary>
        ''' <param name="queryRequests"></param>
        ''' <returns>
        '''  Returns the result of the query execution.
        ''' </returns>
        ''' <remarks></remarks>
        Public Function [Execute](ByVal queryRequests As QueryRequestCollection, Optional ByVal autocommit As Boolean = False) As QueryResultCollection Implements ISqlContext.Execute


            ' Set only after the loop finishes without an exception. This is the only signal the
            ' Finally block uses to choose between Commit and Rollback.
            Dim commit As Boolean = False
            If (Me.IsDisposed) Then Throw New ObjectDisposedException("SqlContext")
            commit = False
            Dim resultItem As IQueryResult
            Dim result As New QueryResultCollection()
            Dim queryRequest As IQueryRequest

            'Obtain the connection from the context
            ObtainConnection()
            Try
                Try
                    'Apply the Environment Settings
                    ApplyEnvironmentSettings()
                    ' Requests run in collection order on the same connection, transaction and
                    ' environment settings. The settings are applied once for the whole batch, not
                    ' once per request.
                    For Each queryRequest In queryRequests
                        'Perform the actual data execution.
                        resultItem = ExecuteWithErrorProcessing(queryRequest)
                        result.Add(resultItem)
                        ' Under StopAfterFirstFailure processing stops at the first failed result: later requests
                        ' are not run and get no entry in the result collection. IgnoreFailures runs every request.
                        If resultItem.Success = False AndAlso queryRequests.QueryBatchExecutionFailureReaction = QueryBatchExecutionFailureReaction.StopAfterFirstFailure Then Exit For
                    Next
                    commit = True
                Finally
                    'Reset the environment settings
                    ResetEnvironmentSettings()
                    ' commit is True whenever the loop finished without an exception. A request
                    ' that returned Success = False still leads to Commit; only
                    ' an exception leads to Rollback.
                    If autocommit And TransactionContext.TransactionIsolationLevel <> IsolationLevel.Unspecified Then
                        If commit Then
                            Me.Commit()
                        Else
                            Me.Rollback()
                        End If
                    End If
                End Try
            Finally
                ReleaseConnection()
            End Try
            ' Reached only when no exception escaped. Otherwise the exception propagates after the
            ' cleanup above, and the partly filled collection is discarded.
            Return result

        End Function

#End Region

#Region "Friend Functions"

        ''' <summary>
        ''' Converts the outcome of one request into an IQueryResult. Errors the user can act on
        ''' become validation messages in a normal result, and every other failure is thrown as
        ''' SqlQueryFailedException, which carries the request.
        ''' </summary>
        Private Function ExecuteWithErrorProcessing(ByVal queryRequest As IQueryRequest) As IQueryResult
            Dim preliminaryResult As PreliminaryQueryResult = Nothing
            Try
                ' Created inside the Try block so that a failure while constructing it is also
                ' wrapped by the general Catch below.
                preliminaryResult = New PreliminaryQueryResult()
                ExecuteQuery_Internal(queryRequest, preliminaryResult)
            Catch sqlEx As SqlClient.SqlException
                ' Severity decides the outcome. For example, the severity-16 RAISERROR produced by
                ' the missing-WHERE guard in JustExecute lands here as a validation message, while
                ' a severity-17 error is thrown.
                If sqlEx.Class < 17 Then
                    ' A deadlock is recognised by the server's message text. The message is
                    ' replaced with a prompt to save again, but the entry is still keyed by the
                    ' SQL error number.
                    If sqlEx.Message.Contains("was deadlocked on lock resources with another process") Then

                        preliminaryResult.ValidationMessages.Add(sqlEx.Number.ToString(), "Your save did not complete, please save again.")

                    Else
                        preliminaryResult.ValidationMessages.Add(sqlEx.Number.ToString(), sqlEx.Message)
                    End If
                Else
                    ' If the severity is >= 17 then throw exception
                    ' Severity of the error in the range 20-25 closes the client connection, 
                    ' but the connection may be restarted in next attempt..
                    Throw New SqlQueryFailedException(queryRequest, sqlEx, sqlEx.Class)
                End If
            Catch ex As Exception
                ' Wraps every non-SQL exception with severity -1. The SqlQueryFailedException
                ' thrown in the Catch above is not caught here again, because an exception thrown
                ' inside one Catch is not handled by a sibling Catch.
                Throw New SqlQueryFailedException(queryRequest, ex, -1)
            End Try
            ' The result is built from whatever preliminaryResult holds at this point. After a
            ' low-severity SQL error, that includes tables filled before the error and the new
            ' validation message.
            Return QueryDataAccessServices.QueryResultFactory.CreateQueryResult _
                (queryRequest _
               , preliminaryResult.Success _
               , preliminaryResult.DataSet _
               , preliminaryResult.UserFriendErrorMessage _
               , preliminaryResult.ValidationMessages _
               , preliminaryResult.RowsAffected)

        End Function

        ''' <summary>
        ''' Dispatches a request to JustExecute. Random-record requests need two round trips, window
        ''' requests need their tables merged afterwards, and all other requests run once as they
        ''' are.
        ''' </summary>
        Private Sub ExecuteQuery_Internal(ByVal queryRequest As IQueryRequest, ByVal preliminaryResult As PreliminaryQueryResult)

            'Test if it is a SelectRandomRecord request, in which case we have to 'post' the random slection query
            If TypeOf queryRequest.Request Is SelectRandomRecordsRequest Then
                ' The request object is changed between the two calls below. JustExecute reads
                ' queryRequest.Request.SQL on each call, after these properties have been set.
                Dim selectRandom As SelectRandomRecordsRequest = DirectCast(queryRequest.Request, SelectRandomRecordsRequest)
                ' First call to obtain number of rows = TotalRowsInTable
                selectRandom.ProvideRowCountRequest = True
                JustExecute(queryRequest, preliminaryResult)
                ' If the count call did not succeed, the second call is skipped and whatever the
                ' first call produced is kept.
                If preliminaryResult.Success = False Then Exit Sub
                ' The first cell of the first table is taken as the row count, so the count query
                ' must return at least one row. For example, a value of 1200 becomes
                ' TotalRowsInTable = 1200 for the second call.
                Dim rowsInTable As Integer = CInt(preliminaryResult.DataSet.Tables(0).Rows(0)(0))
                ' Clear the values in preliminary result
                preliminaryResult.DataSet.Tables.Clear()
                preliminaryResult.DataSet.Clear()
                selectRandom.ProvideRowCountRequest = False
                selectRandom.TotalRowsInTable = rowsInTable
                JustExecute(queryRequest, preliminaryResult)
                If preliminaryResult.Success Then
                    ReassembleDataSetTables(preliminaryResult.DataSet)
                End If
            ElseIf TypeOf queryRequest.Request Is SelectWindowRequest Then
                ' Window requests skip the count call but return several tables that are merged in
                ' the same way as random records.
                JustExecute(queryRequest, preliminaryResult)
                If preliminaryResult.Success Then
                    ReassembleDataSetTables(preliminaryResult.DataSet)
                End If
            Else

                JustExecute(queryRequest, preliminaryResult)
            End If

        End Sub

        ''' <summary>
        ''' Merges a multi-table result into its first table. The first row of each later table is
        ''' copied into table 0 by column position, and then that later table is removed. For
        ''' example, an empty table 0 followed by three one-row tables ends as one table with 3
        ''' rows. Rows after the first in each extra table are dropped, and each extra table needs
        ''' at least as many columns as table 0.
        ''' </summary>
        Private Sub ReassembleDataSetTables(ByVal dataSet As DataSet)

            ' The create query will produce 1 table (the record count), the SELECT <<Count => Pass>> of rows will yield 1 table
            ' with Merge those tables are moved into teh main table
            ' So, This method will move those row s into an iky result table 
            If dataSet.Tables.Count > 0 Then
                Dim sourceRow As DataRow
                Dim resultTable As DataTable = dataSet.Tables(0)

                Do While dataSet.Tables.Count > 1
                    'Get the sourceRow
                    If (dataSet.Tables(1).Rows.Count > 0) Then
                        sourceRow = dataSet.Tables(1).Rows(0)
                        Dim resulTRow As DataRow = resultTable.NewRow()
                        For n As Integer = 0 To resultTable.Columns.Count - 1
                            resulTRow(n) = sourceRow(n)
                        Next
                        resultTable.Rows.Add(resulTRow)
                    End If

                    dataSet.Tables.RemoveAt(1)
                Loop
                ' Marks the copied rows as Unchanged so callers do not see them as pending
                ' inserts.
                dataSet.AcceptChanges()
            End If
        End Sub

        ''' <summary>
        ''' Runs one request on the shared connection and transaction and fills preliminaryResult.
        ''' Success is set only after execution completes, and any SqlException is rethrown to the
        ''' caller after the retry and logging rules below.
        ''' </summary>
        Private Sub JustExecute(ByVal queryRequest As IQueryRequest, ByVal preliminaryResult As PreliminaryQueryResult)

            Dim commandText As String = String.Empty
            Dim trap As Boolean = False

            Dim traceError As Boolean
            Dim TraceError_String As String
            Try
                ' Read on every call. Only the text "true", in any case, turns on statement
                ' logging for failures. A missing value, any other text, or a failed lookup leaves
                ' it off.
                TraceError_String = ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Diagnostics.LogSQLTraceOnError")
                If String.IsNullOrEmpty(TraceError_String) Then
                    traceError = False
                Else
                    If TraceError_String.ToLower = "true" Then
                        traceError = True
                    Else
                        traceError = False
                    End If
                End If
            Catch ex As Exception
                traceError = False
            End Try
            'set up for use on catch if needed
            Dim sqlCommand As SqlClient.SqlCommand = Nothing

            Try

                'Use a command to execute the query
                sqlCommand = New SqlClient.SqlCommand(queryRequest.Request.SQL)
                sqlCommand.Connection = _Connection
                'If this is an update/insert/ request, establish a transaction
                If TypeOf queryRequest.Request Is IInsertRequest _
                    OrElse TypeOf queryRequest.Request Is IUpdateRequest _
                    OrElse TypeOf queryRequest.Request Is IDeleteRequest Then

                    ' Insert, update and delete requests use the isolation level the request asks
                    ' for.
                    _TransactionContext.SetupIsolationLevel(_Connection, queryRequest.Request.RequiredIsolationLevel)


                Else
                    'if this is a select rquest, use no locking (but dirty read)
                    If TypeOf queryRequest.Request Is ISelectRequest Then

                        ' Selects always use ReadUncommitted, whatever the request's
                        ' RequiredIsolationLevel says.
                        _TransactionContext.SetupIsolationLevel(_Connection, IsolationLevel.ReadUncommitted)
                    Else
                        'Remove distributed transaction logic for other types.  This will ensure only validations use it as explicitly called out in the SQL statement

                        _TransactionContext.SetupIsolationLevel(_Connection, queryRequest.Request.RequiredIsolationLevel)
                    End If
                End If

                ' The command joins whichever transaction SetupIsolationLevel left on the context,
                ' which may be Nothing.
                sqlCommand.Transaction = _TransactionContext.SqlTransaction

                sqlCommand.CommandType = IIf(TypeOf queryRequest.Request Is IStoredProcedureRequest, CommandType.StoredProcedure, CommandType.Text)

                If TypeOf queryRequest.Request Is IStoredProcedureRequest Then
                    ' For stored procedures, we assume all the parameters will handled by the developer who call the procedure
                    For Each parameter As IStoredProcedureParameterItem In DirectCast(queryRequest.Request, IStoredProcedureRequest).InvocationParameters
                        Dim sqlParam As New SqlClient.SqlParameter
                        sqlParam.ParameterName = parameter.SQLParameterName
                        Dim parameterValue As Object = parameter.ParameterValue
                        ' A value with the same SQL name in queryRequest.Parameters overrides the
                        ' procedure's own default value.
                        If queryRequest.Parameters.Item(sqlParam.ParameterName) IsNot Nothing Then
                            parameterValue = queryRequest.Parameters.Item(sqlParam.ParameterName).ParameterValue
                        End If
                        ' String sizing rules: 255 by default, -1 (maximum) for output,
                        ' input-output and return values so returned text is not cut, and the
                        ' actual length for longer inputs. For example, a 300-character input gets
                        ' Size 300.
                        sqlParam.Size = 255
                        If sqlParam.DbType = DbType.String AndAlso (parameter.ParameterDirection = ParameterDirection.Output OrElse parameter.ParameterDirection = ParameterDirection.InputOutput OrElse parameter.ParameterDirection = ParameterDirection.ReturnValue) Then
                            sqlParam.Size = -1
                        ElseIf sqlParam.DbType = DbType.String AndAlso parameter.ParameterDirection = ParameterDirection.Input Then
                            If parameterValue IsNot Nothing Then
                                If parameterValue.ToString.Length > 255 Then
                                    sqlParam.Size = parameterValue.ToString.Length
                                End If
                            End If
                        End If

                        ' Nothing, or a value whose text matches Date.MinValue's text, is sent as
                        ' DBNull, so an unset date arrives as NULL.
                        If parameterValue Is Nothing OrElse parameterValue.ToString = Date.MinValue.ToString Then
                            sqlParam.Value = DBNull.Value
                        Else
                            sqlParam.Value = parameterValue
                        End If
                        sqlParam.Direction = parameter.ParameterDirection
                        sqlCommand.Parameters.Add(sqlParam)
                    Next
                ElseIf TypeOf queryRequest.Request Is IUnionSelectRequest Then
                    ' For a union, each member select contributes its own parameters in turn to
                    ' the single command.
                    For Each selectRequest As ISelectRequest In DirectCast(queryRequest.Request, IUnionSelectRequest).SelectRequests
                        AddSelectQueryParameters(selectRequest.Parameters, sqlCommand, queryRequest)
                    Next
                Else
                    ' Add the input parameters
                    AddSelectQueryParameters(queryRequest.Request.Parameters, sqlCommand, queryRequest)
                End If

                ' Add the update parameters if present
                ' For updates, we need to ensure the parameter name do not duplicate ...
                If TypeOf queryRequest.Request Is IUpdateRequest Then
                    ' Update parameters are added after the filter parameters and follow the same
                    ' name-based override rule.
                    For Each parameter As IParameterItem In DirectCast(queryRequest.Request, IUpdateRequest).UpdateParameters
                        Dim sqlParam As New SqlClient.SqlParameter
                        sqlParam.ParameterName = parameter.ParameterName
                        If queryRequest.Parameters.Item(sqlParam.ParameterName) IsNot Nothing Then
                            sqlParam.Value = queryRequest.Parameters.Item(sqlParam.ParameterName).ParameterValue
                        Else
                            sqlParam.Value = parameter.ParameterValue
                        End If
                        sqlParam.Direction = parameter.ParameterDirection
                        ' Size is not set for byte arrays, so binary values are not cut to
                        ' ParameterLength.
                        If Not TypeOf parameter.ParameterValue Is Byte() Then sqlParam.Size = parameter.ParameterLength
                        sqlParam.Direction = parameter.ParameterDirection
                        sqlParam.Precision = parameter.ParameterPrecision
                        sqlParam.Scale = parameter.ParameterScale
                        sqlCommand.Parameters.Add(sqlParam)
                    Next
                End If
                'Execute the statement and return the result as appropriate
                If TypeOf queryRequest.Request Is IStoredProcedureRequest Then
                    ' CommandText is replaced by the procedure name because the command runs as
                    ' CommandType.StoredProcedure. The timeout is looked up per procedure.
                    sqlCommand.CommandText = queryRequest.Request.Name
                    sqlCommand.CommandTimeout = SQLCommandTimeoutManager.GetStoredProcedureTimeout(DirectCast(queryRequest.Request, IStoredProcedureRequest).StoredProcedureName)

                    QueryPerfMonCounters.StoredProceduresPerSecond.Increment()
                    Dim queryStartTime As DateTime = DateTime.Now
                    InvokeStoredProcedureAndFillResultTable(sqlCommand, preliminaryResult)
                    Dim queryEndTime As DateTime = DateTime.Now
                    QueryPerfMonCounters.StoredProcedureAverageTimeBase.Increment()
                    ' Each average-time counter pair is updated the same way: the base goes up by
                    ' one per call and the time goes up by the elapsed ticks, so a monitor shows
                    ' the average ticks per call.
                    QueryPerfMonCounters.StoredProcedureAverageTime.IncrementBy(queryEndTime.Ticks - queryStartTime.Ticks)

                    preliminaryResult.Success = True
                    ' Ticks are 100 ns, so dividing by 10000 gives milliseconds. For example,
                    ' 25,000,000 ticks is 2500 ms, which is then compared with
                    ' LogProceduresLongerThan.
                    If (CType(queryEndTime.Ticks - queryStartTime.Ticks, Double)) / 10000 > QueryPerformanceLogging.LogProceduresLongerThan Then
                        QueryPerformanceLogging.LogQueryPerformanceWarning(_AccessToken, WarningEventIdentifiers.LogStoredProceduresScheduledProc, sqlCommand, QueryPerformanceLogging.LogProceduresLongerThan)
                    End If
                ElseIf TypeOf queryRequest.Request Is IInsertRequest OrElse TypeOf queryRequest.Request Is IUpdateRequest OrElse TypeOf queryRequest.Request Is IDeleteRequest Then
                    Dim queryStartTime As DateTime = DateTime.Now
                    sqlCommand.CommandTimeout = SQLCommandTimeoutManager.GetDefaultTimeout
                    preliminaryResult.RowsAffected = sqlCommand.ExecuteNonQuery
                    preliminaryResult.Success = True
                    Dim queryEndTime As DateTime = DateTime.Now
                    ' The statement kind is worked out by parsing the command text after it runs.
                    ' Only the matching counter pair and threshold are used, and if no flag
                    ' matches, no counter changes.
                    QueryPerformanceLogging.ParseInsertUpdateDeleteQuery(sqlCommand.CommandText)

                    If QueryPerformanceLogging.IsInsertQuery Then
                        QueryPerfMonCounters.InsertQueryAverageTimeBase.Increment()
                        QueryPerfMonCounters.InsertQueryAverageTime.IncrementBy(queryEndTime.Ticks - queryStartTime.Ticks)
                        If (CType(queryEndTime.Ticks - queryStartTime.Ticks, Double)) / 10000 > QueryPerformanceLogging.LogInsertsLongerThan Then
                            QueryPerformanceLogging.LogQueryPerformanceWarning(_AccessToken, WarningEventIdentifiers.LogInsertQueriesScheduledProc, sqlCommand, QueryPerformanceLogging.LogInsertsLongerThan)
                        End If
                    ElseIf QueryPerformanceLogging.IsUpdateQuery Then
                        QueryPerfMonCounters.UpdateQueryAverageTimeBase.Increment()
                        QueryPerfMonCounters.UpdateQueryAverageTime.IncrementBy(queryEndTime.Ticks - queryStartTime.Ticks)
                        If (CType(queryEndTime.Ticks - queryStartTime.Ticks, Double)) / 10000 > QueryPerformanceLogging.LogUpdatesLongerThan Then
                            QueryPerformanceLogging.LogQueryPerformanceWarning(_AccessToken, WarningEventIdentifiers.LogUpdateQueriesScheduledProc, sqlCommand, QueryPerformanceLogging.LogUpdatesLongerThan)
                        End If
                    ElseIf QueryPerformanceLogging.IsDeleteQuery Then
                        QueryPerfMonCounters.DeleteQueryAverageTimeBase.Increment()
                        QueryPerfMonCounters.DeleteQueryAverageTime.IncrementBy(queryEndTime.Ticks - queryStartTime.Ticks)
                        If (CType(queryEndTime.Ticks - queryStartTime.Ticks, Double)) / 10000 > QueryPerformanceLogging.LogDeletesLongerThan Then
                            QueryPerformanceLogging.LogQueryPerformanceWarning(_AccessToken, WarningEventIdentifiers.LogDeleteQueriesScheduledProc, sqlCommand, QueryPerformanceLogging.LogDeletesLongerThan)
                        End If
                    End If
                ElseIf Not (TypeOf queryRequest.Request Is ISelectRequest OrElse TypeOf queryRequest.Request Is IUnionSelectRequest) OrElse TypeOf queryRequest.Request Is ICreateTableFunctionRequest Then
                    sqlCommand.Parameters.Clear()
                    sqlCommand.CommandTimeout = SQLCommandTimeoutManager.GetDDLCommandTimeout
                    preliminaryResult.RowsAffected = sqlCommand.ExecuteNonQuery()
                    preliminaryResult.Success = True
                Else
                    ' What reaches this branch: plain selects and union selects. These are the
                    ' only requests that can go through the missing-WHERE guard.
                    Dim sqlAdapter As New SqlClient.SqlDataAdapter(sqlCommand)
                    Try
                        ' The configured value is converted to Boolean. A failed lookup or
                        ' conversion leaves the guard off.
                        trap = ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Diagnostics.TrapMissingWhereClause")
                    Catch ex As Exception
                        trap = False
                    End Try

                    Dim maxSelectMissingWhereclause As Int64
                    Try
                        ' The row limit falls back to 4000 when the setting is missing, zero or
                        ' negative, or unreadable.
                        maxSelectMissingWhereclause = ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Diagnostics.MaxSelectMissingWhereClause")
                        If maxSelectMissingWhereclause <= 0 Then
                            maxSelectMissingWhereclause = 4000
                        End If
                    Catch ex As Exception
                        maxSelectMissingWhereclause = 4000
                    End Try


                    Dim queryStartTime As DateTime = DateTime.Now
                    QueryPerfMonCounters.SelectQueriesPerSecond.Increment()

                    'Verify if there is a where clause, if not, then just log an error
                    commandText = CType(sqlCommand.CommandText, String).ToUpper
                    Dim CheckWhereClause As New Text.StringBuilder

                    ' Whole-word matching applies. "select * from Orders order by Id" is guarded,
                    ' while "select count(*) from Orders" or a query with WHERE is not.
                    If trap AndAlso System.Text.RegularExpressions.Regex.IsMatch(commandText, String.Format("\b{0}\b", "SELECT")) _
                        AndAlso System.Text.RegularExpressions.Regex.IsMatch(commandText, String.Format("\b{0}\b", "FROM")) _
                        AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(commandText, String.Format("\b{0}\b", "WHERE")) _
                        AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(commandText, String.Format("\b{0}\b", "SP_EXECUTESQL")) _
                        AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(commandText, String.Format("\b{0}\b", "COUNT")) Then


                        ' The wrapper counts the rows the query would return and runs the original
                        ' only when the count is within the limit. Otherwise it raises a
                        ' severity-16 error. With the limit at 4000, 4000 rows run normally and
                        ' 4001 raise the error.
                        CheckWhereClause.AppendLine("Declare @Count INT ")
                        CheckWhereClause.AppendLine("Select  @count = COUNT(1) from ( ")


                        If System.Text.RegularExpressions.Regex.IsMatch(commandText, "\b(ORDER\W+(?:\w+\W+){0,0}?BY)\b") Then
                            ' ORDER BY and everything after it is removed, because SQL Server does
                            ' not accept ORDER BY inside a derived table without TOP. Any text
                            ' before the first SELECT is also dropped.
                            Dim MainQuery As String = System.Text.RegularExpressions.Regex.Split(commandText, "\b(ORDER\W+(?:\w+\W+){0,0}?BY)\b")(0)
                            CheckWhereClause.AppendLine(MainQuery.Substring(MainQuery.IndexOf("SELECT")))
                        Else
                            CheckWhereClause.AppendLine(sqlCommand.CommandText)
                        End If

                        CheckWhereClause.AppendLine(" ) Main_Query ")
                        CheckWhereClause.AppendLine(String.Format("If @Count <= {0}", maxSelectMissingWhereclause))
                        CheckWhereClause.AppendLine("Begin")
                        CheckWhereClause.AppendLine(sqlCommand.CommandText)
                        CheckWhereClause.AppendLine("End")
                        CheckWhereClause.AppendLine("Else")
                        CheckWhereClause.AppendLine("Begin")
                        ' Severity 16 is below 17, so ExecuteWithErrorProcessing turns this into a
                        ' validation message. The Catch block below also recognises it by this
                        ' exact message text.
                        CheckWhereClause.AppendLine("Raiserror('Query with no where clause encountered',16,1)")
                        CheckWhereClause.AppendLine("End")

                        sqlCommand.CommandText = CheckWhereClause.ToString()
                    End If
                    ' Cleared before Fill so the Finally block logs only when the server actually
                    ' raised the guard error, which sets trap again in the Catch block.
                    trap = False
                    ' Tables accumulate in preliminaryResult.DataSet under the request's name.
                    ' This is why ExecuteQuery_Internal clears the DataSet between its two calls.
                    sqlAdapter.Fill(preliminaryResult.DataSet, queryRequest.Request.Name)
                    preliminaryResult.Success = True
                    Dim queryEndTime As DateTime = DateTime.Now
                    'If the original command does not have a where clause...switch to original request so that it can log it
                    sqlCommand.CommandText = queryRequest.Request.SQL
                    QueryPerfMonCounters.SelectQueryAverageTimeBase.Increment()
                    QueryPerfMonCounters.SelectQueryAverageTime.IncrementBy(queryEndTime.Ticks - queryStartTime.Ticks)
                    If (CType(queryEndTime.Ticks - queryStartTime.Ticks, Double)) / 10000 > QueryPerformanceLogging.LogSelectsLongerThan Then
                        QueryPerformanceLogging.LogQueryPerformanceWarning(_AccessToken, WarningEventIdentifiers.LogSelectQueryScheduledProc, sqlCommand, QueryPerformanceLogging.LogSelectsLongerThan)
                    End If
                End If
            Catch sqlEx As SqlClient.SqlException
                ' Exact match on the guard's message. The original SQL is restored so the Finally
                ' block logs the statement that was guarded.
                If sqlEx.Message = "Query with no where clause encountered" Then
                    trap = True
                    sqlCommand.CommandText = queryRequest.Request.SQL
                End If

                ' For errors 10054 and 233, the request runs again through a recursive call on the
                ' same _Connection and preliminaryResult. _Retries goes 0 to 1 to 2 to 3, so there
                ' are four attempts in all before the fourth failure is rethrown.
                If sqlEx.Number = 10054 OrElse sqlEx.Number = 233 Then
                    'reconnect and retry 
                    If _Retries < 3 Then
                        _Retries = _Retries + 1
                        JustExecute(queryRequest, preliminaryResult)
                        _Retries = 0
                    Else
                        'Throw the exception if we tried 3 times
                        Try
                            If traceError Then
                                ' Logging has its own Try block so a failure while logging cannot
                                ' replace the SqlException. The bare Throw below keeps the
                                ' original stack trace.
                                DiagnosticsServices.DiagnosticsLogging.Warn(DiagnosticsEventCategory.WarningEvents, "SQL statement that could not be executed:{0}{1}{0}{2}. ", System.Environment.NewLine, queryRequest.Request.SQL, sqlEx.Message)
                            End If
                        Catch ex As Exception

                        End Try
                        Throw
                    End If
                Else
                    Try
                        If traceError Then
                            DiagnosticsServices.DiagnosticsLogging.Warn(DiagnosticsEventCategory.WarningEvents, "SQL statement that could not be executed:{0}{1}{0}{2}. ", System.Environment.NewLine, queryRequest.Request.SQL, sqlEx.Message)

                        End If
                    Catch ex As Exception

                    End Try
                    Throw
                End If

            Finally
                ' Runs on both success and failure. trap is True here only when the guard error
                ' was caught. A failure to update the counter is swallowed, but the logging call
                ' itself is not guarded.
                If trap = True Then
                    Try
                        QueryPerfMonCounters.SelectQueriesWithoutWhereClause.IncrementBy(1)
                    Catch ex As Exception

                    End Try
                    QueryPerformanceLogging.LogSelectQueryWithoutWhereClause(_AccessToken, WarningEventIdentifiers.LogSelectQueryWithoutWhereClause, sqlCommand)
                End If

            End Try

        End Sub

        ''' <summary>
        ''' Formats one line per command parameter with its name and current value.
        ''' </summary>
        Protected Function ParseQueryParamsToString(ByVal InputCmd As System.Data.SqlClient.SqlCommand) As String

            Dim builder As New Text.StringBuilder
            For Each param As SqlClient.SqlParameter In InputCmd.Parameters
                builder.AppendLine(String.Format("Parameter Name: {0} - Parameter Value: {1}", param.ParameterName, param.Value))
            Next
            Return builder.ToString

        End Function

        ''' <summary>
        ''' Copies request-level filter parameters onto the command. A value with the same name in
        ''' queryRequest.Parameters replaces the default value, and length, precision and scale are
        ''' then taken from a ParameterItem rebuilt around that value.
        ''' </summary>
        Private Sub AddSelectQueryParameters(ByVal parameterItems As IParameterItems, ByVal sqlCommand As SqlClient.SqlCommand, ByVal queryRequest As IQueryRequest)
            Dim replacementItem As IParameterItem
            For Each parameter As IParameterItem In parameterItems
                Dim sqlParam As New SqlClient.SqlParameter
                sqlParam.ParameterName = parameter.ParameterName

                If queryRequest.Parameters.Item(sqlParam.ParameterName) IsNot Nothing Then
                    replacementItem = New ParameterItem(parameter.Table.Name, parameter.Column.Name, parameter.Name, queryRequest.Parameters.Item(sqlParam.ParameterName).ParameterValue, parameter.ParameterDirection, parameter.QueryOperator)
                    sqlParam.Value = replacementItem.ParameterValue
                    If Not TypeOf replacementItem.ParameterValue Is Byte() Then sqlParam.Size = replacementItem.ParameterLength
                    sqlParam.Precision = replacementItem.ParameterPrecision
                    sqlParam.Scale = replacementItem.ParameterScale
                Else
                    sqlParam.Value = parameter.ParameterValue
                    If Not TypeOf parameter.ParameterValue Is Byte() Then sqlParam.Size = parameter.ParameterLength
                    sqlParam.Precision = parameter.ParameterPrecision
                    sqlParam.Scale = parameter.ParameterScale
                End If

                sqlParam.Direction = parameter.ParameterDirection
                ' A .NET String value is inferred as NVarChar, so string parameters are sent as
                ' VarChar instead.
                If sqlParam.SqlDbType = SqlDbType.NVarChar Then
                    sqlParam.SqlDbType = SqlDbType.VarChar
                End If
                If sqlParam.SqlDbType = SqlDbType.NVarChar Then
                    sqlParam.SqlDbType = SqlDbType.VarChar
                End If
                sqlCommand.Parameters.Add(sqlParam)

            Next

        End Sub

        ''' <summary>
        ''' Returns a stored procedure's result sets, followed by one extra table of name/value/type
        ''' rows for its output, input-output and return parameters. Their values are read after
        ''' Fill, once the reader has closed and the output values are available.
        ''' </summary>
        Private Sub InvokeStoredProcedureAndFillResultTable(ByVal sqlCommand As SqlClient.SqlCommand, ByVal preliminaryResult As PreliminaryQueryResult)
            Dim storedProcedureCall As New SqlClient.SqlDataAdapter(sqlCommand)
            storedProcedureCall.Fill(preliminaryResult.DataSet)


            Dim resultTable As System.Data.DataTable = StoredProcedureResultDataTable
            Dim newRow As System.Data.DataRow
            ' For Store Procedures the CALNENIX DA Layer Client does not know the Result, so the parameter needs
            ' to be placed in a table as a Name/Value Pair so the caller knows what to do....
            For Each sqlParameter As SqlClient.SqlParameter In sqlCommand.Parameters
                Select Case sqlParameter.Direction
                    Case ParameterDirection.Input
                        Continue For
                    Case ParameterDirection.InputOutput
                        ' An InputOutput value is stored as the raw object, while Output and
                        ' ReturnValue values go through ToString. As a result, a NULL output comes
                        ' back as an empty string, while a NULL InputOutput value stays DBNull.
                        newRow = resultTable.NewRow()
                        newRow("ParameterName") = sqlParameter.ParameterName
                        If sqlParameter.Value IsNot Nothing Then
                            newRow("ParameterValue") = sqlParameter.Value
                        End If
                        newRow("ParameterType") = "InputOutput"
                        resultTable.Rows.Add(newRow)
                    Case ParameterDirection.Output
                        newRow = resultTable.NewRow()
                        newRow("ParameterName") = sqlParameter.ParameterName
                        If sqlParameter.Value IsNot Nothing Then
                            newRow("ParameterValue") = sqlParameter.Value.ToString()
                        End If
                        newRow("ParameterType") = "Output"
                        resultTable.Rows.Add(newRow)
                    Case ParameterDirection.ReturnValue
                        newRow = resultTable.NewRow()

                        newRow("ParameterName") = sqlParameter.ParameterName
                        If sqlParameter.Value IsNot Nothing Then
                            newRow("ParameterValue") = sqlParameter.Value.ToString()
                        End If
                        newRow("ParameterType") = "ReturnValue"
                        resultTable.Rows.Add(newRow)
                End Select
            Next
            ' The parameter table, named ParameterReturnValues, is always added after the
            ' procedure's own result sets, so callers find it as the last table.
            preliminaryResult.DataSet.Tables.Add(resultTable)
            preliminaryResult.DataSet.AcceptChanges()

        End Sub

#End Region

#Region "Previously Generated Code"

        ''' <summary>
        '''  Retrieves the Stored Procedure Result DataTable Structure...
        ''' </summary>
        ''' <value></value>
        ''' <returns>
        '''  A Cloned DataTable that defines the Result DataTable Structure.
        ''' </returns>
        ''' <remarks></remarks>
        Private Shared ReadOnly Property StoredProcedureResultDataTable() As System.Data.DataTable
            Get
                ' The lock covers both the one-time build and the Clone call, so no caller can
                ' clone a half-built schema. Clone copies the schema only, never rows.
                SyncLock _StoredProcedureResultDataTableLock
                    If (_StoredProcedureResultDataTable Is Nothing) Then
                        _StoredProcedureResultDataTable = New DataTable("ParameterReturnValues")
                        Dim column As DataColumn
                        '
                        'ParameterName
                        column = New DataColumn("ParameterName")
                        column.Caption = "Parameter Name"
                        column.DataType = GetType(String)
                        column.AllowDBNull = False
                        _StoredProcedureResultDataTable.Columns.Add(column)
                        'ParameterValue
                        column = New DataColumn("ParameterValue")
                        column.Caption = "Parameter Value"
                        column.DataType = GetType(String)
                        column.AllowDBNull = True
                        _StoredProcedureResultDataTable.Columns.Add(column)
                        'ParameterType
                        column = New DataColumn("ParameterType")
                        column.Caption = "Parameter Type"
                        column.DataType = GetType(String)
                        column.AllowDBNull = False
                        _StoredProcedureResultDataTable.Columns.Add(column)
                    End If

                    Return _StoredProcedureResultDataTable.Clone()
                End SyncLock
            End Get
        End Property

        ''' <summary>
        '''  Commit the current Sql Context.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub Commit() Implements ISqlContext.Commit

            ' Validate the current state
            If (Me.IsDisposed) Then Throw New ObjectDisposedException("SqlContext")
            ' With no transaction, the commit step is skipped, but the context is still marked
            ' disposed and its connection closed.
            If _TransactionContext IsNot Nothing AndAlso _TransactionContext.SqlTransaction IsNot Nothing Then
                _TransactionContext.SqlTransaction.Commit()
            End If
            ' Must be set before ReleaseConnection. Otherwise the pending-transaction check would
            ' keep the connection open.
            _IsDisposed = True
            ReleaseConnection()

        End Sub

        ''' <summary>
        '''  Rollback the current Sql Context
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub Rollback() Implements ISqlContext.Rollback

            ' Returns quietly when already finished, so Dispose after Commit or Rollback has no
            ' effect.
            If IsDisposed Then Return
            If _TransactionContext.SqlTransaction IsNot Nothing Then
                _TransactionContext.SqlTransaction.Rollback()
            End If
            _IsDisposed = True
            ReleaseConnection()

        End Sub

        ''' <summary>
        '''  Disposes the SqlContext and rolls it back.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Rollback the current state
            Rollback()
        End Sub

#End Region

#Region "Private Members"

        ''' <summary>
        ''' Opens the connection on first use and reopens it if it was closed. Then it puts the
        ''' connection into the context's required isolation level.
        ''' </summary>
        Private Sub ObtainConnection()
            ' Obtain a connection from the pool relative to the associations/environment...
            If (_Connection Is Nothing) Then
                Dim connectionString As String
                'Get The Connection
                With CType(_AccessToken, IMilerelUserToken).SeatInformation
                    ' The connection string comes from the token's seat information, so the access
                    ' token must implement IMilerelUserToken or the cast throws.
                    connectionString = SQLConnectionManagerServices.SQLConnectionManager.GetConnectionString(.AssociationName, .EnvironmentName, .VersionName, .DatabaseName)
                End With
                _Connection = New SqlClient.SqlConnection(connectionString)
                _Connection.Open()
            ElseIf _Connection.State <> ConnectionState.Open Then
                _Connection.Open()
            End If

            'Set up the connection so that it is in the right transactional state (this call will be ignored if already in the right mode)
            _TransactionContext.SetupIsolationLevel(_Connection, _TransactionContext.RequiredTransactionIsolationLevel)

        End Sub

        Private Sub ReleaseConnection()
            If _Connection IsNot Nothing Then
                ' An open transaction keeps its connection until Commit or Rollback; otherwise the
                ' connection is closed after every Execute, and the next Execute opens a new one.
                If _TransactionContext.SqlTransaction IsNot Nothing AndAlso Not _IsDisposed Then Exit Sub
                ' Setting the field to Nothing makes the next ObtainConnection build a new
                ' connection rather than reopen this one.
                _Connection.Close()
                _Connection = Nothing
            End If
        End Sub


#End Region

#Region "Environmental Settings"

        ''' <summary>
        '''  Apply the Environmental Settings to the queries.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub ApplyEnvironmentSettings()

            ' Generates matching set and reset scripts and runs the set script on the current
            ' connection and transaction. Any failure, including Nothing coming back for the set
            ' script, is wrapped as OptionsCannotBeSetException.
            Try
                Dim setSettingsScript As String = Nothing
                Dim resetSettingsScript As String = Nothing

                EnvironmentSettings.GenerateSqlScript(setSettingsScript, resetSettingsScript)

                ' An empty set script means nothing is run and no reset script is recorded.
                If setSettingsScript.Length <= 0 Then Exit Sub
                Dim cmd As New SqlClient.SqlCommand(setSettingsScript)
                cmd.Connection = _Connection
                cmd.Transaction = _TransactionContext.SqlTransaction
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
                ' Appended so the matching reset runs later on the same connection and
                ' transaction.
                _ResetScript += resetSettingsScript
            Catch ex As Exception
                Throw New OptionsCannotBeSetException(ex)
            End Try

        End Sub

        ''' <summary>
        '''  Reset the Environmental Settings to the queries.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub ResetEnvironmentSettings()
            ' The script is cleared before it runs, so a failed reset is not tried again. Errors
            ' are swallowed so the Finally blocks in Execute can still commit or roll back and
            ' release the connection.
            Try
                If (String.IsNullOrEmpty(_ResetScript) = False) Then
                    Dim cmd As New SqlClient.SqlCommand(_ResetScript)
                    _ResetScript = String.Empty
                    cmd.Connection = _Connection
                    cmd.Transaction = _TransactionContext.SqlTransaction
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                End If
            Catch ex As Exception
                'Ignore this
            End Try
        End Sub

#End Region

#Region "Class Properties"

        ''' <summary>
        ''' Exposes the transaction context through its interface type. The concrete
        ''' SqlTransactionContext stays inside this class.
        ''' </summary>
        Public ReadOnly Property TransactionContext() As ITransactionContext Implements ISqlContext.TransactionContext
            Get
                Return _TransactionContext
            End Get
        End Property

        Public ReadOnly Property IsDisposed() As Boolean Implements ISqlContext.IsDisposed
            Get
                Return _IsDisposed
            End Get
        End Property
        ''' <summary>
        ''' Returns the merged settings built in the constructor, which are the ones
        ''' ApplyEnvironmentSettings uses.
        ''' </summary>
        Public ReadOnly Property EnvironmentSettings As EnvironmentSettings Implements ISqlContext.EnvironmentSettings
            Get
                Return _EnvironmentSettings
            End Get
        End Property
#End Region

    End Class
End Namespace
