Imports System.Xml
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.Client.Implementation.Security.Authentication
Imports CALNENIX.Transport.RemoteTransport

Namespace Server

''' <summary>
''' The tests' client: logs in to the started server (CALNENIX_SERVER_URI) so that App reaches the database through
''' it; the test data is written straight to the SQL Server stand-in (CALNENIX_SQL_PORT).
''' </summary>
<SetUpFixture()> Public Class ServerSession

  ''' <summary>The client's settings, held in memory: the server to reach and the seat to log in with.</summary>
  Private Class ClientSettings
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

  Private Shared Function Setting(ByVal name As String, ByVal fallback As String) As String
    Return If(Environment.GetEnvironmentVariable(name), fallback)
  End Function

  ''' <summary>The user the tests log in as, made by them in the seat's database: one per test process.</summary>
  Public Shared ReadOnly UserId As String = "API" & Process.GetCurrentProcess().Id

  <SetUp()> Public Sub LogIn()
    Const password As String = "Secret1"
    For Each table As String In {"PSM_USER", "PSM_ORGUNIT_MEMBER", "PSM_USER_PASSWORD", "PSM_USER_LOGIN_HISTORY"}
      Sql("DELETE FROM " & table & " WHERE USER_ID = @u", "@u", UserId)
    Next
    Sql("INSERT INTO PSM_USER (USER_ID, NETWORK_ID, LANGUAGE_CODE, ACTIVE_FLAG) VALUES (@u, NULL, @lang, @active)", "@u", UserId, "@lang", "EN", "@active", "Y")
    Sql("INSERT INTO PSM_ORGUNIT_MEMBER (USER_ID, ORG_ID, ORG_UNIT_ID, DEFAULT_FLAG) VALUES (@u, @org, @unit, @default)", "@u", UserId, "@org", "ORG1", "@unit", "UNIT1", "@default", "Y")
    Sql("INSERT INTO PSM_USER_PASSWORD (USER_ID, PASSWORD) VALUES (@u, @p)", "@u", UserId,
        "@p", CALNENIX.Security.PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, UserId, password))

    Dim settings As New ClientSettings
    settings.Values("Remoting.ApplicationServer.URI") = Setting("CALNENIX_SERVER_URI", "tcp://127.0.0.1:8090/MessagingService.rem")
    settings.Values("SeatInformation.AssociationName") = Setting("CALNENIX_ASSOCIATION", "Demo")
    settings.Values("SeatInformation.EnvironmentName") = Setting("CALNENIX_ENVIRONMENT", "Dev")
    settings.Values("SeatInformation.VersionName") = Setting("CALNENIX_VERSION", "1.0")
    settings.Values("SeatInformation.DatabaseName") = Setting("CALNENIX_DATABASE", "DEMO")
    settings.Values("SeatInformation.AppTypeName") = Setting("CALNENIX_APPTYPE", "Client")
    settings.Values("SeatInformation.Login") = UserId
    settings.Values("SeatInformation.Password") = password
    GlobalConfigurationSettingsContainer.ConfigurationSettings = settings
    ' The client's own remoting channel first (any port), as a client's configuration registers it.
    Dim channel As New XmlDocument()
    channel.LoadXml("<SetupStrategy><Port>0</Port></SetupStrategy>")
    Call New CALNENIX.Transport.Tcp.MilerelRemotingChannelSetupStrategy().SetUp(channel.DocumentElement)
    Call New RemoteClientDeliveryStrategySetupStrategy().SetUp()
    Call New ImmediateSeatInformationProviderSetupStrategy().SetUp()
    Call New ClientSideAuthenticationProxySetupStrategy().SetUp()
    ' The first message through the authentication proxy logs the seat in; the business objects then work for its user.
    CALNENIX.Messaging.Delivery.GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New CALNENIX.Server.ResourceStorage.Ping.PingRequestResponse())
    Global.App.Context.UserId = UserId
    Global.App.Context.OrgId = "ORG1"
    Global.App.Context.OrgUnitId = "UNIT1"
  End Sub

  ''' <summary>Runs SQL on the test database and returns the first value it selects.</summary>
  Public Shared Function Sql(ByVal text As String, ByVal ParamArray namesAndValues() As Object) As Object
    Using conn As New SqlClient.SqlConnection("Data Source=127.0.0.1," & Setting("CALNENIX_SQL_PORT", "14330") & ";Initial Catalog=" & Setting("CALNENIX_DATABASE", "DEMO") & ";User ID=sa;Password=sa;Encrypt=false")
      conn.Open()
      Using cmd As New SqlClient.SqlCommand(text, conn)
        For i = 0 To namesAndValues.Length - 1 Step 2
          cmd.Parameters.AddWithValue(CStr(namesAndValues(i)), namesAndValues(i + 1))
        Next
        Return cmd.ExecuteScalar()
      End Using
    End Using
  End Function

End Class

End Namespace
