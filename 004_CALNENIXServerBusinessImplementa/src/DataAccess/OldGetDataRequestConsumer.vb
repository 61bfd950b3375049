' Runs each SQL request of an OldGetDataRequest against the database for the caller's seat, merges
' all results into one DataSet, and wraps it in a result set for the response. Fetch executes one
' statement inside a read-uncommitted transaction. When diagnostics ask for it, Fetch also guards
' SELECTs lacking a WHERE clause by capping or counting their rows first. ProcessSync maps
' selected SQL errors to dedicated exceptions and retries some connection errors. Each Fetch call
' feeds shared performance counters and may log slow or unfiltered queries.
Imports System.Text.RegularExpressions
Imports CALNENIX.Common
Imports CALNENIX.Configuration
Imports CALNENIX.DataAccess
Imports CALNENIX.ExceptionHandling
Imports CALNENIX.Interfaces
Imports CALNENIX.Logging
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Security
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.BusinessMessages.Common
Imports CALNENIX.Server.BusinessMessages.DataAccess
Imports CALNENIX.Server.Implementation.InstallationDatabase
Imports CALNENIX.Server.Performance.Monitoring
Imports CALNENIX.Shared.EnterpriseLibrary.Channels

Namespace DataAccess

  Public Class OldGetDataRequestConsumer

    Implements ISynchronousMessageProcessor

    ''' <summary>
    ''' Use this variable to keep track of how many times we retried
    ''' </summary>
    Private _Retries As Integer

    ''' <summary>
    ''' Shared by all instances and created on the first read of QueryPerfMonCounters.
    ''' </summary>
    Private Shared _QueryPerfMonCounters As QueryExecutionPerformanceMonitors

    Protected ReadOnly Property QueryPerfMonCounters As QueryExecutionPerformanceMonitors

      Get
        If (_QueryPerfMonCounters Is Nothing) Then
          _QueryPerfMonCounters = New QueryExecutionPerformanceMonitors
        End If

        Return _QueryPerfMonCounters
      End Get

    End Property

    ''' <summary>
    ''' Requests run in order and merge into one DataSet, so an uncaught failure discards the
    ''' results already fetched for earlier requests.
    ''' </summary>
    Function ProcessSync(ByVal message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync

      Dim Result As DataSet = New DataSet()
      Dim ImplMessage As OldGetDataRequest = CType(message, OldGetDataRequest)
      Dim RequestSet As IRequestSet = ImplMessage.Request
      Dim rs As IResultSet
      For Each Request As IRequest In RequestSet
        rs = Nothing
        Try
          Result.Merge(Fetch(Request.SQL, Request.Name, Request.IsUdfRequest, CType(ImplMessage, MessageWithAccessToken).NetworkAccessToken))
        Catch ex As SqlClient.SqlException
          Select Case ex.Number
            Case -2
              ' Error number -2 is surfaced as a connection timeout exception and is not retried.
              Throw New SQLConnectionTimeoutException
            Case Else
              ' the error's own text: Mono's SqlException.Message repeats it
              If ex.Errors(0).Message = "Query with no where clause encountered" Then
                ' This text matches the error raised by the guard that Fetch wraps around a
                ' WHERE-less query.
                Throw New SQLQueryWithoutWhereClauseException
              End If

              If ex.Number = 10054 OrElse ex.Number = 233 Then

                ' Trace: the first failure arrives with _Retries at 0. Retries one and two fail
                ' and are swallowed by the filter. The third runs with _Retries at 3, so its
                ' failure escapes after Finally resets the counter to 0. At most three retries
                ' follow the first attempt, and any other SQL error during them escapes at once.
                If _Retries < 3 Then
                  Dim Retried As DataSet = Nothing
                  Try
                    Do While Retried Is Nothing
                      _Retries = _Retries + 1
                      Try
                        Retried = Fetch(Request.SQL, Request.Name, Request.IsUdfRequest, CType(ImplMessage, MessageWithAccessToken).NetworkAccessToken)
                      Catch retryEx As SqlClient.SqlException When (retryEx.Number = 10054 OrElse retryEx.Number = 233) AndAlso _Retries < 3
                      End Try
                    Loop
                  Finally
                    _Retries = 0
                  End Try
                  Result.Merge(Retried)
                Else
                  Throw 'We've retried 3 times, just give up
                End If
              Else
                Throw 'Throw error to calling process
              End If
          End Select
        End Try
      Next
      If RequestSet.Count > 0 Then
        ' The first request's metadata settings apply to the whole merged result; with no
        ' requests, the empty DataSet is wrapped with metadata kept.
        rs = GlobalResultSetFactoryContainer.ResultSetFactory.ConstructResultSet(Result, RequestSet.Item(0).DiscardMetadata, RequestSet.Item(0).MetadataTableName)
      Else
        rs = GlobalResultSetFactoryContainer.ResultSetFactory.ConstructResultSet(Result, False, Nothing)
      End If
      Dim Response As OldGetDataResponse = New OldGetDataResponse()
      Response.Result = rs

      Return Response
    End Function

    ''' <summary>
    ''' Fetch the results of the request
    ''' </summary>
    Private Function Fetch(ByVal SQLToExecute As String, ByVal Name As String, ByVal IsUdfRequest As Boolean, ByVal AccessToken As IAccessToken) As DataSet

      ' Start time for the duration counters and the slow-query logging in Finally.
      Dim tstart As DateTime = DateTime.Now
      Dim adp As IDbDataAdapter
      Dim cmd As SqlClient.SqlCommand = Nothing

      Dim con As SqlClient.SqlConnection = Nothing
      Dim tend As DateTime
      Dim bTrapMissingWhereClause As Boolean = False

      Try
        Dim Result As DataSet
        Dim MaxTop As Long

        ' The connection string comes from the seat information on the access token, so the token
        ' must be an IMilerelUserToken.
        con = New SqlClient.SqlConnection(InstallationInfoHelper.GetDbConnectionString(CType(AccessToken, IMilerelUserToken).SeatInformation))
        con.Open()
        Result = New DataSet()
        Try
          bTrapMissingWhereClause = CType(ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Diagnostics.TrapMissingWhereClause"), Boolean)
        Catch ex As Exception
          bTrapMissingWhereClause = False
        End Try
        Try
          ' A missing, unreadable or non-positive setting leaves the cap at 4000 rows.
          MaxTop = CType(ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings.GetValue("Diagnostics.MaxSelectMissingWhereClause"), Long)
          If MaxTop <= 0 Then
            MaxTop = 4000
          End If
        Catch ex As Exception
          MaxTop = 4000
        End Try

        If bTrapMissingWhereClause Then
          ' Spaces and line breaks are stripped before the test, so select * from f() also
          ' matches. Such a query gets a TOP and skips the counting guard; with MaxTop 4000,
          ' SELECT * FROM dbo.f() becomes SELECT  TOP 4000 * FROM dbo.f().
          If IsUdfRequest AndAlso SQLToExecute.ToUpper.Replace(Environment.NewLine, String.Empty).Replace(" ", String.Empty).StartsWith("SELECT*FROM") Then
            Dim iPosition As Integer = SQLToExecute.IndexOf("*")
            SQLToExecute = SQLToExecute.Substring(0, iPosition) & String.Format(" TOP {0} ", MaxTop) & SQLToExecute.Substring(iPosition)
            bTrapMissingWhereClause = False
          End If
        End If

        cmd = New SqlClient.SqlCommand(SQLToExecute)
        Dim SQLText As String = cmd.CommandText.ToUpper()
        Dim sb As New Text.StringBuilder
        ' Keywords match as whole words in the upper-cased text, so a name like WHEREVER does not
        ' count as WHERE. Any COUNT or SP_EXECUTESQL anywhere in the text exempts the query.
        If bTrapMissingWhereClause AndAlso _
           Regex.IsMatch(SQLText, String.Format("\b{0}\b", "SELECT")) AndAlso _
           Regex.IsMatch(SQLText, String.Format("\b{0}\b", "FROM")) AndAlso
           Not Regex.IsMatch(SQLText, String.Format("\b{0}\b", "WHERE")) AndAlso
           Not Regex.IsMatch(SQLText, String.Format("\b{0}\b", "SP_EXECUTESQL")) AndAlso
           Not Regex.IsMatch(SQLText, String.Format("\b{0}\b", "COUNT")) Then
          sb.AppendLine("Declare @Count INT ")
          sb.AppendLine("Select  @count = COUNT(1) from ( ")
          ' ORDER BY is cut from the counting copy because SQL Server rejects it in a derived
          ' table without TOP, and any text before the first SELECT is dropped. The counting copy
          ' is upper-cased, while the query run inside Begin keeps its original case.
          If Regex.IsMatch(SQLText, "\b(ORDER\W+(?:\w+\W+){0,0}?BY)\b") Then
            Dim filteredValue As String = Regex.Split(SQLText, "\b(ORDER\W+(?:\w+\W+){0,0}?BY)\b")(0)
            sb.AppendLine(filteredValue.Substring(filteredValue.IndexOf("SELECT")))
          Else
            sb.AppendLine(cmd.CommandText)
          End If
          sb.AppendLine(" ) Main_Query ")
          ' The original query runs only when the row count is at most MaxTop. Otherwise the
          ' severity-16 error surfaces as a SqlException whose text ProcessSync recognises.
          sb.AppendLine(String.Format("If @Count <= {0}", MaxTop))
          sb.AppendLine("Begin")
          sb.AppendLine(cmd.CommandText)
          sb.AppendLine("End")
          sb.AppendLine("Else")
          sb.AppendLine("Begin")
          sb.AppendLine("Raiserror('Query with no where clause encountered',16,1)")
          sb.AppendLine("End")
          cmd.CommandText = sb.ToString
        End If
        ' From here the flag means the guard error fired. Only the exception handler sets it
        ' again, and that drives the logging in Finally.
        bTrapMissingWhereClause = False

        cmd.CommandTimeout = SQLCommandTimeoutManager.GetCommandTimeout(SQLToExecute.Trim)
        ' Reads run under a read-uncommitted transaction, which is committed after Fill and rolled
        ' back on any error.
        cmd.Transaction = con.BeginTransaction(IsolationLevel.ReadUncommitted)
        cmd.Connection = con 'Assign the connection to the command object
        adp = New SqlClient.SqlDataAdapter(cmd)
        adp.Fill(Result)
        ' Only a single returned table is renamed to the request name; when several tables come
        ' back, they keep the adapter's default names.
        If Result.Tables IsNot Nothing AndAlso Result.Tables.Count = 1 Then
          Result.Tables(0).TableName = Name
        End If
        cmd.Transaction.Commit()

        Return Result

      Catch ex As Exception
        If cmd IsNot Nothing AndAlso cmd.Transaction IsNot Nothing Then
          cmd.Transaction.Rollback()
        End If

        If ex.Message = "Query with no where clause encountered" Then
          bTrapMissingWhereClause = True
        End If

        Throw 'Throw the exception up to the "ProcessRequest" function

      Finally
        If con IsNot Nothing Then
          con.Close()
        End If
        con = Nothing

        'Reset the Command Text
        tend = DateTime.Now
        If cmd IsNot Nothing Then
          ' Restored so the logged command shows the executed query, including any TOP added
          ' above, instead of the counting wrapper.
          cmd.CommandText = SQLToExecute
        End If
        QueryPerfMonCounters.SelectQueryAverageTimeBase.Increment()
        QueryPerfMonCounters.SelectQueryAverageTime.IncrementBy(tend.Ticks - tstart.Ticks)
        ' A tick is 100 ns, so dividing by 10000 gives milliseconds. For example, 25,000,000 ticks
        ' is 2500 ms, which is logged when LogSelectsLongerThan is below that.
        If (((tend.Ticks - tstart.Ticks) / 10000) > QueryPerformanceLogging.LogSelectsLongerThan) Then
          QueryPerformanceLogging.LogQueryPerformanceWarning(AccessToken, 60005, cmd, QueryPerformanceLogging.LogSelectsLongerThan)
        End If

        'Track and increment the no where clause counter and log the event
        If bTrapMissingWhereClause Then
          Try
            ' A counter failure is ignored so the event below is still logged.
            QueryPerfMonCounters.SelectQueriesWithoutWhereClause.IncrementBy(1)
          Catch ex As Exception
          End Try
          QueryPerformanceLogging.LogSelectQueryWithoutWhereClause(AccessToken, 60006, cmd)
        End If

      End Try

    End Function

  End Class

End Namespace
