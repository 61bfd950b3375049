' Runs requests through SqlContext against a live SQL Server and checks row results, output
' parameters, batch failure handling and transactions. Fixture setup first wires the service
' singletons: the connection manager, the execution context builder with its result factory, and
' result-set serialization. It then creates a uniquely named table and procedure with plain
' SqlClient and seeds three rows through InsertRequest. Every later call goes through Execute or
' through a context built from QueryDataAccessServices.ExecutionContextBuilder. The initialization
' therefore has to come before the first Execute. Tests share the seeded rows, and only the
' transaction test changes one of them.
Imports CALNENIX.DataAccess
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.DataAccess
Imports CALNENIX.Server.DataAccess.SQLObjects

' Requests executed on the server side by SqlContext against the SQL Server stand-in (stubs/SqlServer) on 127.0.0.1,
' port CALNENIX_SQL_PORT (default 14330). Each run makes its own table and procedure.
<TestFixture(), Category("SqlServer")>
Public Class SqlContextTests

    ''' <summary>
    ''' Ignores association, environment and version, and returns the local connection string for
    ''' whatever database is named.
    ''' </summary>
    Private Class StandInConnectionManager
        Implements ISQLConnectionManager

        Public Function GetConnectionString(AssociationName As String, EnvironmentName As String, VersionName As String, DatabaseName As String) As String Implements ISQLConnectionManager.GetConnectionString
            Return ConnectionString(DatabaseName)
        End Function
    End Class

    ''' <summary>
    ''' Builds a SQL-authentication connection string for the given catalog; Encrypt=False drops the
    ''' client's encryption requirement for the local connection.
    ''' </summary>
    Private Shared Function ConnectionString(database As String) As String
        Dim port As String = Environment.GetEnvironmentVariable("CALNENIX_SQL_PORT")
        If String.IsNullOrEmpty(port) Then port = "14330"
        Return String.Format("Data Source=127.0.0.1,{0};Initial Catalog={1};User ID=calnenix;Password=calnenix;Encrypt=False", port, database)
    End Function

    Private _Table As String
    Private _Procedure As String
    ''' <summary>
    ''' Seat token passed to every context built in this fixture; its byte array is empty.
    ''' </summary>
    Private _Token As NetworkAccessToken

    <TestFixtureSetUp()>
    Public Sub CreateTableAndProcedure()
        ' These three initializations must run before the Execute calls at the end of this method,
        ' which build their context from QueryDataAccessServices.
        SQLConnectionManagerServices.InitializeServices(New StandInConnectionManager())
        QueryDataAccessServices.InitializeQueryDataAccessServices(New ExecutionContextBuilder(), New SimpleQueryResultFactory())
        Call New BinarySerializingResultSetFactorySetupStrategy().SetUp()
        Dim seat As New SeatInformation()
        seat.AssociationName = "TEST" : seat.EnvironmentName = "TEST" : seat.VersionName = "1" : seat.DatabaseName = "CALNENIX"
        _Token = New NetworkAccessToken(seat, New Byte() {})

        ' The first 8 hex characters of a GUID, upper-cased, give names such as NOTE_3FA85F64 and
        ' P_NOTE_COUNT_3FA85F64, which keep each run's objects distinct.
        Dim suffix As String = Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
        _Table = "NOTE_" & suffix
        _Procedure = "P_NOTE_COUNT_" & suffix
        Using connection As New SqlClient.SqlConnection(ConnectionString("CALNENIX"))
            connection.Open()
            Using command As New SqlClient.SqlCommand("CREATE TABLE " & _Table & " (NOTE_ID int NOT NULL, NOTE_TEXT varchar(50) NULL)", connection)
                command.ExecuteNonQuery()
                ' The procedure sets @Count to the number of rows with the given text and also
                ' returns their NOTE_ID values, so one call yields both an output parameter and a
                ' result set.
                command.CommandText = "CREATE PROCEDURE " & _Procedure & " @Text varchar(50), @Count int OUTPUT AS" & Environment.NewLine &
                    "BEGIN" & Environment.NewLine &
                    "SELECT @Count = COUNT(*) FROM " & _Table & " WHERE NOTE_TEXT = @Text" & Environment.NewLine &
                    "SELECT NOTE_ID FROM " & _Table & " WHERE NOTE_TEXT = @Text" & Environment.NewLine &
                    "END"
                command.ExecuteNonQuery()
            End Using
        End Using
        ' Seeds rows 1 and 2 with 'note' and row 3 with 'other'; the counts and values checked
        ' below rely on exactly this data.
        For id As Integer = 1 To 3
            Dim insert As New InsertRequest(_Table)
            insert.Parameters.Add(_Table, "NOTE_ID", "NOTE_ID", id)
            insert.Parameters.Add(_Table, "NOTE_TEXT", "NOTE_TEXT", If(id = 3, "other", "note"))
            Assert.AreEqual(1, Execute(insert).RowsAffected)
        Next
    End Sub

    ''' <summary>
    ''' Runs one request in its own context with IsolationLevel.Unspecified and fails the test
    ''' unless the request succeeded; callers read the returned result after the context has been
    ''' disposed.
    ''' </summary>
    Private Function Execute(request As IBaseRequest) As IQueryResult
        Using context As ISqlContext = QueryDataAccessServices.ExecutionContextBuilder.BuildExecutionContext(_Token, Nothing, IsolationLevel.Unspecified)
            Dim result As IQueryResult = context.Execute(New QueryRequest(request, Nothing), True)
            Assert.IsTrue(result.Success)
            Return result
        End Using
    End Function

    ''' <summary>
    ''' Selects NOTE_TEXT for one NOTE_ID into a result table named NOTES, with the table aliased n
    ''' and the parameter named ID.
    ''' </summary>
    Private Function SelectText(id As Integer) As SelectRequest
        Dim request As New SelectRequest("NOTES")
        request.Tables.Add(_Table, "n")
        request.Tables("n").ResultColumns.Add("NOTE_TEXT")
        request.Parameters.Add(_Table, "NOTE_ID", "ID", id)
        Return request
    End Function

    <Test()>
    Public Sub SelectAndParameterisedSelect()
        Dim all As New SelectRequest("ALL_NOTES")
        all.Tables.Add(_Table)
        ' With no filter all three rows come back; the batch test's inserts fail, so they add
        ' nothing and the count stays 3.
        all.Tables(_Table).ResultColumns.SelectAllColumns = True
        Assert.AreEqual(3, Execute(all).ResultSet.Unpack().Tables("ALL_NOTES").Rows.Count)

        Dim rows As DataRowCollection = Execute(SelectText(3)).ResultSet.Unpack().Tables("NOTES").Rows
        Assert.AreEqual(1, rows.Count)
        Assert.AreEqual("other", rows(0)("NOTE_TEXT"))
    End Sub

    <Test()>
    Public Sub StoredProcedureGivesResultSetAndOutputParameter()
        Dim request As New StoredProcedureRequest(_Procedure)
        request.InvocationParameters.Add(New StoredProcedureParameterItem("Text", "note"))
        ' Count is sent as InputOutput with a starting value of -1; the value read back is 2, one
        ' for each 'note' row.
        request.InvocationParameters.Add(New StoredProcedureParameterItem("Count", "-1", ParameterDirection.InputOutput))
        Dim data As DataSet = Execute(request).ResultSet.Unpack()

        Assert.AreEqual(2, data.Tables(0).Rows.Count)
        ' Output parameters come back as a separate ParameterReturnValues table, one row per
        ' parameter, holding its @-prefixed name and its value.
        Dim returned As DataRow = data.Tables("ParameterReturnValues").Rows(0)
        Assert.AreEqual("@Count", returned("ParameterName"))
        Assert.AreEqual("2", returned("ParameterValue").ToString())

        request = New StoredProcedureRequest(_Procedure)
        ' With DBNull as the text, NOTE_TEXT = @Text matches no row, so the count read back is 0.
        request.InvocationParameters.Add(New StoredProcedureParameterItem("Text") With {.ParameterValue = DBNull.Value})
        request.InvocationParameters.Add(New StoredProcedureParameterItem("Count", "-1", ParameterDirection.InputOutput))
        Assert.AreEqual("0", Execute(request).ResultSet.Unpack().Tables("ParameterReturnValues").Rows(0)("ParameterValue").ToString())
    End Sub

    <Test()>
    Public Sub BatchRunsPastAFailedRequestUnlessToldToStop()
        ' Each pass sends a failing insert followed by a valid select; the insert fails because
        ' NOTE_ID is NOT NULL and is not given.
        For Each reaction As QueryBatchExecutionFailureReaction In New QueryBatchExecutionFailureReaction() {QueryBatchExecutionFailureReaction.IgnoreFailures, QueryBatchExecutionFailureReaction.StopAfterFirstFailure}
            Dim withoutId As New InsertRequest(_Table)
            withoutId.Parameters.Add(_Table, "NOTE_TEXT", "NOTE_TEXT", "no id")
            Dim batch As New QueryRequestCollection()
            batch.QueryBatchExecutionFailureReaction = reaction
            batch.Add(New QueryRequest(withoutId, Nothing))
            batch.Add(New QueryRequest(SelectText(3), Nothing))
            Using context As ISqlContext = QueryDataAccessServices.ExecutionContextBuilder.BuildExecutionContext(_Token, Nothing, IsolationLevel.Unspecified)
                Dim results As QueryResultCollection = context.Execute(batch, True)
                Assert.IsFalse(results(0).Success)
                ' With IgnoreFailures the select still runs and finds row 3; with
                ' StopAfterFirstFailure the collection holds only the failed result.
                If reaction = QueryBatchExecutionFailureReaction.IgnoreFailures Then
                    Assert.AreEqual("other", results(1).ResultSet.Unpack().Tables("NOTES").Rows(0)(0))
                Else
                    Assert.AreEqual(1, results.Count)
                End If
            End Using
        Next
    End Sub

    <Test()>
    Public Sub UpdateInsideTransactionIsRolledBackOrCommitted()
        ' The first pass leaves the context without Commit and the second commits; row 2 is then
        ' read from a fresh context.
        For Each commit As Boolean In New Boolean() {False, True}
            Dim update As New UpdateRequest(_Table)
            update.Tables.Add(_Table)
            update.UpdateParameters.Add(_Table, "NOTE_TEXT", "NOTE_TEXT", "changed " & commit.ToString())
            update.Parameters.Add(_Table, "NOTE_ID", "ID", 2)
            ' Unlike Execute, this context uses ReadCommitted, and the final check shows its
            ' update is kept only when Commit runs before Dispose.
            Using context As ISqlContext = QueryDataAccessServices.ExecutionContextBuilder.BuildExecutionContext(_Token, Nothing, IsolationLevel.ReadCommitted)
                Assert.AreEqual(1, context.Execute(New QueryRequest(update)).RowsAffected)
                ' The same transaction sees its own change before it ends.
                Assert.AreEqual("changed " & commit.ToString(), context.Execute(New QueryRequest(SelectText(2))).ResultSet.Unpack().Tables("NOTES").Rows(0)(0))
                If commit Then context.Commit()
            End Using
            ' The first pass leaves 'note' on row 2; the committed pass leaves 'changed True',
            ' which stays for the rest of the run.
            Dim expected As String = If(commit, "changed True", "note")
            Assert.AreEqual(expected, Execute(SelectText(2)).ResultSet.Unpack().Tables("NOTES").Rows(0)(0))
        Next
    End Sub

End Class
