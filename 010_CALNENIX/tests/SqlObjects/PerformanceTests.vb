' Checks the query counters' raw values after direct increments without a database. Also checks
' that the statement-kind flags of QueryPerformanceLogging follow the text parsed last.
Imports CALNENIX.Server.Performance.Monitoring

' The query counters SqlContext creates on its first query, and the slow-query warning, work under Mono.
<TestFixture()>
Public Class PerformanceTests

    <Test()>
    Public Sub CountersCountAndSlowQueryWarningDoesNotFail()
        Dim monitors As New QueryExecutionPerformanceMonitors()
        monitors.SelectQueriesPerSecond.Increment()
        ' IncrementBy adds to the average counter's raw total, so one call of 25000 reads back
        ' 25000.
        monitors.SelectQueryAverageTime.IncrementBy(25000)
        Assert.AreEqual(1, monitors.SelectQueriesPerSecond.RawValue)
        Assert.AreEqual(25000, monitors.SelectQueryAverageTime.RawValue)

        Using command As New SqlClient.SqlCommand("Select 1", New SqlClient.SqlConnection("Data Source=127.0.0.1"))
            command.Parameters.AddWithValue("@p", 1)
            ' The connection is never opened. The call only has to build its warning from the
            ' command and its parameter without throwing, with no source object and the configured
            ' select threshold.
            QueryPerformanceLogging.LogQueryPerformanceWarning(Nothing, QueryPerformanceLogging.C_EVENT_ID_SELECT_QUERY, command, QueryPerformanceLogging.LogSelectsLongerThan)
        End Using
    End Sub

    <Test()>
    Public Sub StatementKindIsTakenFromTheText()
        ' A tab, a newline and no space before the bracket still parse as an update. The flags are
        ' set anew on each parse, so the final Select clears all three.
        QueryPerformanceLogging.ParseInsertUpdateDeleteQuery("Update" & vbTab & "[CUSTOMER]" & Environment.NewLine & "Set[CUSTOMER].[LAST_NAME]=@NewLAST_NAME")
        Assert.IsTrue(QueryPerformanceLogging.IsUpdateQuery)
        Assert.IsFalse(QueryPerformanceLogging.IsInsertQuery)
        QueryPerformanceLogging.ParseInsertUpdateDeleteQuery("Delete [CUSTOMER]")
        Assert.IsTrue(QueryPerformanceLogging.IsDeleteQuery)
        QueryPerformanceLogging.ParseInsertUpdateDeleteQuery("Select 1")
        Assert.IsFalse(QueryPerformanceLogging.IsInsertQuery OrElse QueryPerformanceLogging.IsUpdateQuery OrElse QueryPerformanceLogging.IsDeleteQuery)
    End Sub

End Class
