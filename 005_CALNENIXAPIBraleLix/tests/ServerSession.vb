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

  <SetUp()> Public Sub LogIn()
    Dim settings As New ClientSettings
    settings.Values("Remoting.ApplicationServer.URI") = Setting("CALNENIX_SERVER_URI", "tcp://127.0.0.1:8090/MessagingService.rem")
    settings.Values("SeatInformation.AssociationName") = Setting("CALNENIX_ASSOCIATION", "ASSOC")
    settings.Values("SeatInformation.EnvironmentName") = Setting("CALNENIX_ENVIRONMENT", "TEST")
    settings.Values("SeatInformation.VersionName") = Setting("CALNENIX_VERSION", "1")
    settings.Values("SeatInformation.DatabaseName") = Setting("CALNENIX_DATABASE", "CALNENIX")
    settings.Values("SeatInformation.AppTypeName") = Setting("CALNENIX_APPTYPE", "CLIENT")
    settings.Values("SeatInformation.Login") = Setting("CALNENIX_LOGIN", "ALICE")
    settings.Values("SeatInformation.Password") = Setting("CALNENIX_PASSWORD", "alice-password")
    GlobalConfigurationSettingsContainer.ConfigurationSettings = settings
    Call New RemoteClientDeliveryStrategySetupStrategy().SetUp()
    Call New ImmediateSeatInformationProviderSetupStrategy().SetUp()
    Call New ClientSideAuthenticationProxySetupStrategy().SetUp()
  End Sub

  ''' <summary>Runs SQL on the test database and returns the first value it selects.</summary>
  Public Shared Function Sql(ByVal text As String, ByVal ParamArray namesAndValues() As Object) As Object
    Using conn As New SqlClient.SqlConnection("Data Source=127.0.0.1," & Setting("CALNENIX_SQL_PORT", "14330") & ";Initial Catalog=CALNENIX;User ID=sa;Password=sa;Encrypt=false")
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
