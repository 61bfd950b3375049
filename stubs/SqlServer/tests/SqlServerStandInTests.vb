' Tests of the SQL Server stand-in (stubs/SqlServer) through a plain SqlConnection to 127.0.0.1, port
' CALNENIX_SQL_PORT (default 14330). The stand-in is started before the tests; each run makes its own table.
<TestFixture()> Public Class SqlServerStandInTests

    Private _table As String

    Private Shared Function Open() As SqlConnection
        Dim port = If(Environment.GetEnvironmentVariable("CALNENIX_SQL_PORT"), "14330")
        Dim connection As New SqlConnection("Data Source=127.0.0.1," & port & ";Initial Catalog=STANDIN_TESTS;User ID=sa;Password=sa;Encrypt=false")
        connection.Open()
        Return connection
    End Function

    Private Shared Function Scalar(connection As SqlConnection, sql As String, Optional transaction As SqlTransaction = Nothing) As Object
        Using command As New SqlCommand(sql, connection, transaction)
            Return command.ExecuteScalar()
        End Using
    End Function

    Private Function CountOf(name As String) As Integer
        Using connection = Open()
            Using command As New SqlCommand("SELECT COUNT(*) FROM " & _table & " WHERE NAME = @Name", connection)
                command.Parameters.AddWithValue("@Name", name)
                Return CInt(command.ExecuteScalar())
            End Using
        End Using
    End Function

    <TestFixtureSetUp()> Public Sub MakeTable()
        _table = "ITEM_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
        Using connection = Open()
            Scalar(connection, "CREATE TABLE [dbo].[" & _table & "] (ITEM_ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, NAME nvarchar(40) NOT NULL, PRICE money NULL)")
            Scalar(connection, "INSERT INTO " & _table & " (NAME, PRICE) VALUES ('apple', 1.25)" & vbLf &
                               "INSERT " & _table & " (NAME, PRICE) VALUES ('banana', 0.5)" & vbLf &
                               "INSERT " & _table & " (NAME, PRICE) VALUES ('cherry', 3)")
            Scalar(connection, "CREATE PROCEDURE P_COUNT_" & _table & " @Min money, @Count int OUTPUT AS" & vbLf &
                               "BEGIN" & vbLf &
                               "  SET NOCOUNT ON" & vbLf &
                               "  SELECT @Count = COUNT(*) FROM " & _table & " WHERE PRICE >= @Min" & vbLf &
                               "  IF @Count = 0 RETURN 1" & vbLf &
                               "  RETURN 0" & vbLf &
                               "END")
        End Using
    End Sub

    <Test()> Public Sub ParameterisedSelectFillsADataSetThroughTheAdapter()
        Dim ds As New DataSet()
        Using connection = Open(), command As New SqlCommand("SELECT TOP 5 NAME, PRICE FROM dbo.[" & _table & "] WITH (NOLOCK) WHERE PRICE > @Min ORDER BY NAME DESC", connection)
            command.Parameters.AddWithValue("@Min", 1D)
            Call New SqlDataAdapter(command).Fill(ds, "ITEMS")
        End Using
        Dim rows = ds.Tables("ITEMS").Rows
        Assert.AreEqual(New Object() {"cherry", "apple"}, rows.Cast(Of DataRow)().Select(Function(r) r("NAME")).ToArray())
        Assert.AreEqual(1.25D, rows(1)("PRICE"))
    End Sub

    <Test()> Public Sub StoredProcedureGivesItsOutputParameterAndReturnValue()
        Using connection = Open(), command As New SqlCommand("P_COUNT_" & _table, connection)
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.AddWithValue("@Min", 1D)
            Dim count = command.Parameters.Add("@Count", SqlDbType.Int)
            count.Direction = ParameterDirection.Output
            Dim status = command.Parameters.Add("@RETURN", SqlDbType.Int)
            status.Direction = ParameterDirection.ReturnValue
            command.ExecuteNonQuery()
            Assert.AreEqual(2, count.Value)
            Assert.AreEqual(0, status.Value)
            command.Parameters("@Min").Value = 10D
            command.ExecuteNonQuery()
            Assert.AreEqual(0, count.Value)
            Assert.AreEqual(1, status.Value)
        End Using
    End Sub

    <Test()> Public Sub RolledBackTransactionLeavesNoRowAndCommittedOneDoes()
        Using connection = Open()
            Dim transaction = connection.BeginTransaction()
            Scalar(connection, "INSERT INTO " & _table & " (NAME) VALUES ('rolled back')", transaction)
            transaction.Rollback()
            transaction = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Scalar(connection, "INSERT INTO " & _table & " (NAME) VALUES ('committed')", transaction)
            transaction.Commit()
        End Using
        Assert.AreEqual(0, CountOf("rolled back"))
        Assert.AreEqual(1, CountOf("committed"))
    End Sub

    <Test()> Public Sub RollbackToSavepointKeepsTheWorkBeforeIt()
        Using connection = Open()
            Dim transaction = connection.BeginTransaction()
            Scalar(connection, "INSERT INTO " & _table & " (NAME) VALUES ('before savepoint')", transaction)
            transaction.Save("S1")
            Scalar(connection, "INSERT INTO " & _table & " (NAME) VALUES ('after savepoint')", transaction)
            transaction.Rollback("S1")
            transaction.Commit()
        End Using
        Assert.AreEqual(1, CountOf("before savepoint"))
        Assert.AreEqual(0, CountOf("after savepoint"))
    End Sub

    <Test()> Public Sub FailingStatementRaisesSqlExceptionWithItsNumber()
        Using connection = Open()
            Dim missing = Assert.Throws(Of SqlException)(Sub() Scalar(connection, "SELECT * FROM NO_SUCH_TABLE"))
            Assert.AreEqual(208, missing.Number)
            Dim raised = Assert.Throws(Of SqlException)(Sub() Scalar(connection, "RAISERROR('Item %s is missing', 16, 1, 'pear')"))
            Assert.AreEqual("Item pear is missing", raised.Errors(0).Message)
            Assert.AreEqual(16, raised.Class)
            Assert.AreEqual(1, Scalar(connection, "SELECT 1"))
        End Using
    End Sub

End Class
