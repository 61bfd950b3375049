' Defines a Person business object and its People collection over a table named per test process,
' creates and fills that table once through ServerSession.Sql, then drives a filtered, sorted
' fill, a property lookup and an exists request through App. The shared People.TableName links the
' pieces: MakeTable must set it before any People collection builds its schema, and the Exists
' helper uses it for both table and parameter.
Imports System.ComponentModel
Imports CALNENIX.API.Core
Imports CALNENIX.Enumerations
Imports CALNENIX.SqlObjects

Namespace Server

Public Class Person
  Inherits BusinessObject

  Public Sub New(ByVal Container As IBusinessObjectCollection)
    MyBase.New(Container)
  End Sub

  Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
    MyBase.New(Container, Row)
  End Sub

  Public ReadOnly Property LastName As String
    Get
      Return CStr(Getter("LastName"))
    End Get
  End Property

  Public ReadOnly Property Age As Integer
    Get
      Return CInt(Getter("Age"))
    End Get
  End Property
End Class

Public Class People
  Inherits BusinessObjectCollection

  ''' <summary>
  ''' Shared across all People instances; InitializeSchema copies it, so it must be set before the
  ''' first collection is created.
  ''' </summary>
  Public Shared TableName As String

  Protected Overrides Sub InitializeSchema()
    Schema.TableName = TableName
    Schema.Add(New IntegerValuePropertyInfo With {.Name = "Age", .ColumnName = "AGE"})
  End Sub

  Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
    ' A Nothing row yields a new, unloaded Person; a row from a fill is wrapped with its loaded
    ' values.
    Return If(Row Is Nothing, New Person(Me), New Person(Me, Row))
  End Function
End Class

''' <summary>
''' Business objects reaching the database through the started server as the client ServerSession logs in; the test
''' table is made on the SQL Server stand-in.
''' </summary>
<TestFixture()> Public Class DataTests

  <TestFixtureSetUp()> Public Sub MakeTable()
    ' The process id keeps parallel test runs from sharing a table, e.g. process 4120 gives
    ' API_TEST_PERSON_4120.
    People.TableName = "API_TEST_PERSON_" & Process.GetCurrentProcess().Id
    ServerSession.Sql("CREATE TABLE " & People.TableName & " (LAST_NAME varchar(40), AGE int, CITY varchar(40))")
    For Each p As Object() In {New Object() {"Smith", 40, "Oslo"}, New Object() {"adams", 30, "Oslo"}, New Object() {"Brown", 50, "Rome"}, New Object() {"Cole", 20, "Oslo"}}
      ' Parameters go to Sql as name/value pairs in order.
      ServerSession.Sql("INSERT INTO " & People.TableName & " (LAST_NAME, AGE, CITY) VALUES (@n, @a, @c)", "@n", p(0), "@a", p(1), "@c", p(2))
    Next
  End Sub

  ''' <summary>
  ''' Oslo rows are Smith 40, adams 30 and Cole 20; Age &gt; 25 drops Cole, and the test expects
  ''' adams before Smith, an order an ordinal comparison would not give.
  ''' </summary>
  <Test()> Public Sub ACollectionFillsFilteredAndSortedAndFindsByProperty()
    Dim people As New People
    people.Filter.Add("City", "Oslo")
    people.Filter.Add("Age", QueryOperatorEnum.GreaterThan, 25)
    people.Fill()
    people.Sort("LastName", ListSortDirection.Ascending)
    Assert.AreEqual(New String() {"adams", "Smith"}, people.Cast(Of Person)().Select(Function(p) p.LastName).ToArray())
    ' The test expects "SMITH" to match "Smith"; Brown lives in Rome, is filtered out, and so is
    ' not found.
    Assert.AreEqual(40, DirectCast(people.FindObject("LastName", "SMITH"), Person).Age)
    Assert.IsNull(people.FindObject("LastName", "Brown"))
  End Sub

  <Test()> Public Sub AnExistsRequestAnswersForAPresentAndAnAbsentRow()
    Assert.IsTrue(Exists("Cole"))
    Assert.IsFalse(Exists("Jones"))
  End Sub

  Private Shared Function Exists(ByVal lastName As String) As Boolean
    ' The exists answer is read as the row count of the first result table: more than zero means
    ' present.
    Dim request As New ExistsRequest("PERSON_EXISTS")
    request.Tables.Add(People.TableName)
    request.Parameters.Add(People.TableName, "LAST_NAME", "LAST_NAME", lastName)
    Dim result As IQueryResult = App.Execute(request)
    Assert.IsTrue(result.Success)
    Return result.DataSet.Tables(0).Rows.Count > 0
  End Function

End Class

End Namespace
