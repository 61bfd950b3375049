' Sends data-access messages through TestEnvironment against PSM_USER and related tables:
' structured selects and a stored procedure, transactional batches, the old raw-SQL get and save
' API, and next-number generation. RawRequest and RawRequestSet are minimal serializable carriers
' of literal SQL for the old API. Before each test, SetUp removes DA-prefixed users and turns the
' missing-WHERE trap off; each test uses its own ids, DA1 to DA7.
Imports CALNENIX.Interfaces
Imports CALNENIX.SqlObjects
Imports CALNENIX.Server.BusinessMessages.DataAccess

''' <summary>A literal SQL request as the client's old data API sends it.</summary>
<Serializable()> Public Class RawRequest
  Implements IRequest
  ''' <summary>
  ''' Both are set once by the constructor and never change.
  ''' </summary>
  Private ReadOnly _name, _sql As String
  Public Sub New(ByVal name As String, ByVal sql As String)
    _name = name
    _sql = sql
  End Sub
  Public ReadOnly Property Name As String Implements IRequest.Name
    Get
      Return _name
    End Get
  End Property
  Public ReadOnly Property SQL As String Implements IRequest.SQL
    Get
      Return _sql
    End Get
  End Property
  ''' <summary>
  ''' These auto properties are never assigned, so each request reports False, False and Nothing:
  ''' not a UDF request, keeps metadata, no metadata table.
  ''' </summary>
  Public ReadOnly Property IsUdfRequest As Boolean Implements IRequest.IsUdfRequest
  Public ReadOnly Property DiscardMetadata As Boolean Implements IRequest.DiscardMetadata
  Public ReadOnly Property MetadataTableName As String Implements IRequest.MetadataTableName
End Class

<Serializable()> Public Class RawRequestSet
  Implements IRequestSet
  ''' <summary>
  ''' Order is kept, so Item(0) is the first request passed to the constructor.
  ''' </summary>
  Private ReadOnly _items As New List(Of IRequest)
  Public Sub New(ByVal ParamArray requests() As IRequest)
    _items.AddRange(requests)
  End Sub
  Public ReadOnly Property Count As Integer Implements IRequestSet.Count
    Get
      Return _items.Count
    End Get
  End Property
  Default Public ReadOnly Property Item(ByVal index As Integer) As IRequest Implements IRequestSet.Item
    Get
      Return _items(index)
    End Get
  End Property
  Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
    Return _items.GetEnumerator()
  End Function
End Class

''' <summary>
''' Data access requests run on the SQL Server stand-in (database/ schema), on the PSM_USER table.
''' </summary>
<TestFixture()> Public Class DataAccessTests

  <SetUp()> Public Sub RemoveTestUsers()
    ' The LIKE pattern removes every user id beginning with DA, not only the ones these tests add.
    TestEnvironment.Sql(TestEnvironment.DatabaseName, "DELETE FROM PSM_USER WHERE USER_ID LIKE @p0", "DA%")
    TestEnvironment.Sql(TestEnvironment.DatabaseName, "DELETE FROM PSM_USER_PASSWORD WHERE USER_ID LIKE @p0", "DA%")
    ' The trap stays off unless a test turns it on again.
    TestEnvironment.Settings.Values.Remove("Diagnostics.TrapMissingWhereClause")
  End Sub

  Private Shared Sub AddUser(ByVal id As String)
    ' The values bind to @p0 and @p1 in the order given.
    TestEnvironment.Sql(TestEnvironment.DatabaseName, "INSERT INTO PSM_USER (USER_ID, ACTIVE_FLAG) VALUES (@p0, @p1)", id, "Y")
  End Sub

  Private Shared Function CountUsers(ByVal id As String) As Integer
    Return CInt(TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT COUNT(*) FROM PSM_USER WHERE USER_ID = @p0", id))
  End Function

  ''' <summary>
  ''' Builds a parameterised insert wrapped in a QueryRequest, ready to be added to a batch.
  ''' </summary>
  Private Shared Function Insert(ByVal id As String) As IQueryRequest
    Dim request As New InsertRequest("PSM_USER")
    request.Parameters.Add("PSM_USER", "USER_ID", "USER_ID", id)
    request.Parameters.Add("PSM_USER", "ACTIVE_FLAG", "ACTIVE_FLAG", "Y")
    Return New QueryRequest(request)
  End Function

  Private Shared Function Execute(ByVal request As IBaseRequest) As IQueryResult
    ' Any base request, select or stored procedure, is wrapped in a QueryRequest, and only its
    ' result is returned.
    Return CType(TestEnvironment.Send(New QueryRequestExecutionRequest() With {.QueryRequest = New QueryRequest(request)}), QueryRequestExecutionResponse).QueryResult
  End Function

  <Test()> Public Sub QueryRequestReturnsRowsAndAFailingStatementComesBackAsItsError()
    AddUser("DA1")
    Dim query As New SelectRequest("USERS")
    query.Tables.Add("PSM_USER")
    query.Tables("PSM_USER").ResultColumns.Add("USER_ID")
    query.Tables("PSM_USER").ResultColumns.Add("ACTIVE_FLAG")
    ' An equality parameter on USER_ID, so only DA1 comes back, under the table name USERS.
    query.Parameters.Add("PSM_USER", "USER_ID", "USER_ID", "DA1", ParameterDirection.Input, QueryOperatorType.Equals)

    Dim result = Execute(query)
    Assert.IsTrue(result.Success)
    Assert.AreEqual(1, result.DataSet.Tables("USERS").Rows.Count)
    Assert.AreEqual("Y", result.DataSet.Tables("USERS").Rows(0)("ACTIVE_FLAG"))

    ' A statement against a missing table does not throw; it returns Success False with one
    ' validation message.
    Dim failing As New SelectRequest("MISSING")
    failing.Tables.Add("NO_SUCH_TABLE")
    failing.Tables("NO_SUCH_TABLE").ResultColumns.Add("ID")
    result = Execute(failing)
    Assert.IsFalse(result.Success)
    Assert.AreEqual(1, result.ValidationMessages.Count)
  End Sub

  <Test()> Public Sub StoredProcedureReturnsItsOutputValues()
    ' NewId is seeded with -1 as InputOutput; the returned values come back in a
    ' ParameterReturnValues table, named with a leading @, and the value is compared as a string
    ' with LAST_ID in NEXT_ID.
    Dim procedure As New StoredProcedureRequest("GetNextID", "dbo")
    procedure.InvocationParameters.Add(New StoredProcedureParameterItem("pstrTable", "DA_PROC"))
    procedure.InvocationParameters.Add(New StoredProcedureParameterItem("pstrColumn", "ID"))
    procedure.InvocationParameters.Add(New StoredProcedureParameterItem("pstrUser", "DA"))
    procedure.InvocationParameters.Add(New StoredProcedureParameterItem("NewId", "-1", ParameterDirection.InputOutput))

    Dim result = Execute(procedure)
    Assert.IsTrue(result.Success)
    Dim returned = result.DataSet.Tables("ParameterReturnValues").Rows(0)
    Assert.AreEqual("@NewId", returned("ParameterName"))
    Assert.AreEqual(TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT LAST_ID FROM NEXT_ID WHERE TABLE_NAME = @p0 AND COLUMN_NAME = @p1", "DA_PROC", "ID").ToString(), returned("ParameterValue"))
  End Sub

  <Test()> Public Sub QueryBatchCommitsTogetherAndOneFailureRollsBackTheOthers()
    Dim batch As New QueryRequestCollection()
    batch.Add(Insert("DA2"))
    batch.Add(Insert("DA3"))
    Dim results = CType(TestEnvironment.Send(New QueryBatchExecutionRequest() With {.QueryRequestCollection = batch}), QueryBatchExecutionResponse).QueryResultCollection
    ' Both inserts succeed and are committed together.
    Assert.IsTrue(results(0).Success AndAlso results(1).Success)
    Assert.AreEqual(1, CountUsers("DA3"))

    batch = New QueryRequestCollection()
    batch.Add(Insert("DA4"))
    ' The test expects the repeated DA2 to fail; DA4 then counting zero shows the whole batch was
    ' rolled back.
    batch.Add(Insert("DA2"))
    results = CType(TestEnvironment.Send(New QueryBatchExecutionRequest() With {.QueryRequestCollection = batch}), QueryBatchExecutionResponse).QueryResultCollection
    Assert.IsFalse(results(1).Success)
    Assert.AreEqual(0, CountUsers("DA4"))
  End Sub

  <Test()> Public Sub OldGetDataReadsRawSqlAndRefusesLargeSelectsWithoutWhere()
    AddUser("DA5")
    AddUser("DA6")
    ' Raw SQL with a WHERE clause; the unpacked DataSet names its table after the request, USERS.
    Dim request As New OldGetDataRequest() With {.Request = New RawRequestSet(New RawRequest("USERS", "SELECT USER_ID, ACTIVE_FLAG FROM PSM_USER WHERE USER_ID = 'DA5'"))}
    Dim data = CType(TestEnvironment.Send(request), OldGetDataResponse).Result.Unpack()
    Assert.AreEqual("DA5", data.Tables("USERS").Rows.Cast(Of DataRow).Single()("USER_ID"))

    ' With the trap on and a limit of 1, a select without WHERE over at least DA5 and DA6 is
    ' expected to be refused.
    TestEnvironment.Settings.Values("Diagnostics.TrapMissingWhereClause") = "true"
    TestEnvironment.Settings.Values("Diagnostics.MaxSelectMissingWhereClause") = "1"
    request = New OldGetDataRequest() With {.Request = New RawRequestSet(New RawRequest("USERS", "SELECT USER_ID FROM PSM_USER"))}
    ' The refusal propagates out of Send as an exception instead of a failed result.
    Assert.Throws(Of CALNENIX.DataAccess.SQLQueryWithoutWhereClauseException)(Sub() TestEnvironment.Send(request))
  End Sub

  <Test()> Public Sub OldSaveDataRollsBackAllStatementsWhenTheConcurrencyCheckFails()
    AddUser("DA7")
    ' The stored CONCURRENCY_ID is 1.
    TestEnvironment.Sql(TestEnvironment.DatabaseName, "INSERT INTO PSM_USER_PASSWORD (USER_ID, CONCURRENCY_ID) VALUES (@p0, @p1)", "DA7", 1)
    Dim deactivate As New RawRequest("U1", "UPDATE PSM_USER SET ACTIVE_FLAG = 'N' WHERE USER_ID = 'DA7'")

    ' U2 expects CONCURRENCY_ID 0, matches no row, and the test expects ConcurrencyException with
    ' U1's update undone, so ACTIVE_FLAG stays Y.
    Dim stale As New OldSaveDataRequest() With {.Request = New RawRequestSet(deactivate,
      New RawRequest("U2", "UPDATE PSM_USER_PASSWORD SET MODOPER = 'DA' WHERE USER_ID = 'DA7' AND CONCURRENCY_ID = 0"))}
    Assert.Throws(Of CALNENIX.DataAccess.ConcurrencyException)(Sub() TestEnvironment.Send(stale))
    Assert.AreEqual("Y", TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT ACTIVE_FLAG FROM PSM_USER WHERE USER_ID = @p0", "DA7"))

    ' With CONCURRENCY_ID 1 the check matches one row, both statements succeed and are committed.
    Dim current As New OldSaveDataRequest() With {.Request = New RawRequestSet(deactivate,
      New RawRequest("U2", "UPDATE PSM_USER_PASSWORD SET MODOPER = 'DA' WHERE USER_ID = 'DA7' AND CONCURRENCY_ID = 1"))}
    ' One row per statement in a Results table, each with its Success flag.
    Dim results = CType(TestEnvironment.Send(current), OldSaveDataResponse).Result.Unpack().Tables("Results")
    Assert.AreEqual(New Object() {True, True}, results.Rows.Cast(Of DataRow).Select(Function(r) r("Success")).ToArray())
    Assert.AreEqual("N", TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT ACTIVE_FLAG FROM PSM_USER WHERE USER_ID = @p0", "DA7"))
  End Sub

  <Test()> Public Sub GetNextNumberReturnsIncreasingNumbersPerKey()
    ' Each table and column pair has its own counter: two calls for ORDER_NO differ by one,
    ' LINE_NO counts separately, and LAST_ID holds the number last issued.
    Dim first = CType(TestEnvironment.Send(New GetNextNumberRequest() With {.TableName = "DA_ORDERS", .ColumnName = "ORDER_NO"}), GetNextNumberResponse).NextNumber
    Dim second = CType(TestEnvironment.Send(New GetNextNumberRequest() With {.TableName = "DA_ORDERS", .ColumnName = "ORDER_NO"}), GetNextNumberResponse).NextNumber
    Dim other = CType(TestEnvironment.Send(New GetNextNumberRequest() With {.TableName = "DA_ORDERS", .ColumnName = "LINE_NO"}), GetNextNumberResponse).NextNumber
    Assert.AreEqual(first + 1, second)
    Assert.AreEqual(second, CLng(TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT LAST_ID FROM NEXT_ID WHERE TABLE_NAME = @p0 AND COLUMN_NAME = @p1", "DA_ORDERS", "ORDER_NO")))
    Assert.AreEqual(other, CLng(TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT LAST_ID FROM NEXT_ID WHERE TABLE_NAME = @p0 AND COLUMN_NAME = @p1", "DA_ORDERS", "LINE_NO")))
  End Sub
End Class
