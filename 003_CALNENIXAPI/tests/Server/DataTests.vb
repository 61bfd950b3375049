Imports System.ComponentModel
Imports System.Xml
Imports CALNENIX.API.Core
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Client.Implementation.Security.Authentication
Imports CALNENIX.Enumerations
Imports CALNENIX.SqlObjects
Imports CALNENIX.Transport.RemoteTransport

''' <summary>The client's settings, held in memory: the server to reach and the seat to log in with.</summary>
Public Class ClientSettings
  Implements IConfigurationSettings

  Public ReadOnly Values As New Dictionary(Of String, String)

  Public Function GetValue(ByVal valueName As String) As String Implements IConfigurationSettings.GetValue
    Dim value As String = Nothing
    Values.TryGetValue(valueName, value)
    Return value
  End Function

  Public Function GetSection(ByVal sectionName As String) As XmlElement Implements IConfigurationSettings.GetSection
    Return Nothing
  End Function
End Class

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

  Public Shared TableName As String

  Protected Overrides Sub InitializeSchema()
    Schema.TableName = TableName
    Schema.Add(New IntegerValuePropertyInfo With {.Name = "Age", .ColumnName = "AGE"})
  End Sub

  Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
    Return If(Row Is Nothing, New Person(Me), New Person(Me, Row))
  End Function
End Class

''' <summary>
''' Business objects reaching the database through the started server (CALNENIX_SERVER_URI) as a logged-in client; the
''' test table is made on the SQL Server stand-in (CALNENIX_SQL_PORT).
''' </summary>
<TestFixture()> Public Class DataTests

  Private Shared Function Setting(ByVal name As String, ByVal fallback As String) As String
    Return If(Environment.GetEnvironmentVariable(name), fallback)
  End Function

  <TestFixtureSetUp()> Public Sub LogInAndMakeTable()
    ' The user the tests log in as, made by them in the seat's database: one per test process.
    Dim login As String = "API" & Process.GetCurrentProcess().Id, password As String = "Secret1"
    For Each table As String In {"PSM_USER", "PSM_ORGUNIT_MEMBER", "PSM_USER_PASSWORD", "PSM_USER_LOGIN_HISTORY"}
      Sql("DELETE FROM " & table & " WHERE USER_ID = @u", "@u", login)
    Next
    Sql("INSERT INTO PSM_USER (USER_ID, NETWORK_ID, LANGUAGE_CODE, ACTIVE_FLAG) VALUES (@u, NULL, 'EN', 'Y')", "@u", login)
    Sql("INSERT INTO PSM_ORGUNIT_MEMBER (USER_ID, ORG_ID, ORG_UNIT_ID, DEFAULT_FLAG) VALUES (@u, 'ORG1', 'UNIT1', 'Y')", "@u", login)
    Sql("INSERT INTO PSM_USER_PASSWORD (USER_ID, PASSWORD) VALUES (@u, @p)", "@u", login,
        "@p", CALNENIX.Security.PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, login, password))

    Dim settings As New ClientSettings
    settings.Values("Remoting.ApplicationServer.URI") = Setting("CALNENIX_SERVER_URI", "tcp://127.0.0.1:8090/MessagingService.rem")
    settings.Values("SeatInformation.AssociationName") = Setting("CALNENIX_ASSOCIATION", "Demo")
    settings.Values("SeatInformation.EnvironmentName") = Setting("CALNENIX_ENVIRONMENT", "Dev")
    settings.Values("SeatInformation.VersionName") = Setting("CALNENIX_VERSION", "1.0")
    settings.Values("SeatInformation.DatabaseName") = Setting("CALNENIX_DATABASE", "DEMO")
    settings.Values("SeatInformation.AppTypeName") = Setting("CALNENIX_APPTYPE", "Client")
    settings.Values("SeatInformation.Login") = login
    settings.Values("SeatInformation.Password") = password
    GlobalConfigurationSettingsContainer.ConfigurationSettings = settings
    ' The client's own remoting channel first (any port), as a client's configuration registers it.
    Dim channel As New XmlDocument()
    channel.LoadXml("<SetupStrategy><Port>0</Port></SetupStrategy>")
    Call New CALNENIX.Transport.Tcp.MilerelRemotingChannelSetupStrategy().SetUp(channel.DocumentElement)
    Call New RemoteClientDeliveryStrategySetupStrategy().SetUp()
    Call New ImmediateSeatInformationProviderSetupStrategy().SetUp()
    Call New ClientSideAuthenticationProxySetupStrategy().SetUp()

    People.TableName = "API_TEST_PERSON_" & Process.GetCurrentProcess().Id
    Sql("CREATE TABLE " & People.TableName & " (LAST_NAME varchar(40), AGE int, CITY varchar(40))")
    For Each p As Object() In {New Object() {"Smith", 40, "Oslo"}, New Object() {"adams", 30, "Oslo"}, New Object() {"Brown", 50, "Rome"}, New Object() {"Cole", 20, "Oslo"}}
      Sql("INSERT INTO " & People.TableName & " (LAST_NAME, AGE, CITY) VALUES (@n, @a, @c)", "@n", p(0), "@a", p(1), "@c", p(2))
    Next
  End Sub

  Private Shared Sub Sql(ByVal text As String, ByVal ParamArray namesAndValues() As Object)
    Using conn As New SqlClient.SqlConnection("Data Source=127.0.0.1," & Setting("CALNENIX_SQL_PORT", "14330") & ";Initial Catalog=" & Setting("CALNENIX_DATABASE", "DEMO") & ";User ID=sa;Password=sa;Encrypt=false")
      conn.Open()
      Using cmd As New SqlClient.SqlCommand(text, conn)
        For i = 0 To namesAndValues.Length - 1 Step 2
          cmd.Parameters.AddWithValue(CStr(namesAndValues(i)), namesAndValues(i + 1))
        Next
        cmd.ExecuteNonQuery()
      End Using
    End Using
  End Sub

  <Test()> Public Sub ACollectionFillsFilteredAndSortedAndFindsByProperty()
    Dim people As New People
    people.Filter.Add("City", "Oslo")
    people.Filter.Add("Age", QueryOperatorEnum.GreaterThan, 25)
    people.Fill()
    people.Sort("LastName", ListSortDirection.Ascending)
    Assert.AreEqual(New String() {"adams", "Smith"}, people.Cast(Of Person)().Select(Function(p) p.LastName).ToArray())
    Assert.AreEqual(40, DirectCast(people.FindObject("LastName", "SMITH"), Person).Age)
    Assert.IsNull(people.FindObject("LastName", "Brown"))
  End Sub

  <Test()> Public Sub AnExistsRequestAnswersForAPresentAndAnAbsentRow()
    Assert.IsTrue(Exists("Cole"))
    Assert.IsFalse(Exists("Jones"))
  End Sub

  Private Shared Function Exists(ByVal lastName As String) As Boolean
    Dim request As New ExistsRequest("PERSON_EXISTS")
    request.Tables.Add(People.TableName)
    request.Parameters.Add(People.TableName, "LAST_NAME", "LAST_NAME", lastName)
    Dim result As IQueryResult = App.Execute(request)
    Assert.IsTrue(result.Success)
    Return result.DataSet.Tables(0).Rows.Count > 0
  End Function

End Class
