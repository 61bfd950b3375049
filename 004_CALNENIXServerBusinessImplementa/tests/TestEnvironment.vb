Imports System.IO
Imports System.Xml
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.ExecutionEnvironment.Security
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.Implementation.InstallationDatabase

''' <summary>
''' Configuration settings held in memory: appSettings values and the MilerelSettings sections.
''' </summary>
Public Class TestSettings
  Implements IConfigurationSettings

  Public ReadOnly Values As New Dictionary(Of String, String)
  Private ReadOnly _document As New XmlDocument()

  Public Sub New(ByVal milerelSettingsXml As String)
    _document.LoadXml(milerelSettingsXml)
  End Sub

  Public Function GetValue(ByVal valueName As String) As String Implements IConfigurationSettings.GetValue
    Dim value As String = Nothing
    Values.TryGetValue(valueName, value)
    Return value
  End Function

  Public Function GetSection(ByVal sectionName As String) As XmlElement Implements IConfigurationSettings.GetSection
    Return CType(_document.DocumentElement.SelectSingleNode("./" & sectionName), XmlElement)
  End Function
End Class

''' <summary>
''' The server side as the host sets it up: settings, one installation (association, environment, version, database and
''' application instance), the business setup strategies, and a logged-in seat whose requests go through the dispatcher.
''' </summary>
<SetUpFixture()> Public Class TestEnvironment

  Public Shared Settings As TestSettings
  Public Shared Root As String
  Public Shared Seat As SeatInformation

  Public Shared ReadOnly Property SqlPort As String
    Get
      Return If(Environment.GetEnvironmentVariable("CALNENIX_SQL_PORT"), "14330")
    End Get
  End Property

  Public Shared ReadOnly Property LdapPort As String
    Get
      Return If(Environment.GetEnvironmentVariable("CALNENIX_LDAP_PORT"), "3389")
    End Get
  End Property

  Public Shared ReadOnly Property ConnectionString As String
    Get
      Return "Data Source=127.0.0.1," & SqlPort & ";Initial Catalog=CALNENIX;User ID=sa;Password=sa;Encrypt=false"
    End Get
  End Property

  <SetUp()> Public Sub SetUpServer()
    Root = Path.Combine(Path.GetTempPath(), "calnenix-004-" & Process.GetCurrentProcess().Id)
    Directory.CreateDirectory(Root)

    ' the business setup strategies as the server's App.config lists them
    Dim strategies As String = ""
    For Each name In New String() {"DataManager.QueryExecution.MilerelConnectionBuilderSetupStrategy", "DataAccess.DataAccessServicesSetupStrategy",
        "BroadcastingServices.BroadcastingServicesSetupStrategy", "EmailAndFax.EmailAndFaxServicesSetupStrategy",
        "FileUploadDownload.FileUploadDownloadServicesSetupStrategy", "OnDemandDownloadServices.OnDemandScreenDeliverySetupStrategy",
        "OnDemandDownloadServices.ListOfFormsSetupStrategy", "PublishingServices.PublishingServicesSetupStrategy",
        "SecurityManagement.PasswordManipulationServicesStartupStrategy"}
      strategies &= "<SetupStrategy Path='CALNENIX.Server.BusinessImplementation.dll' Name='CALNENIX.Server.BusinessImplementation." & name & "'/>"
    Next
    Settings = New TestSettings(
      "<MilerelSettings><ExecutionEnvironment>" &
      "<SetupStrategy Path='CALNENIX.Common.dll' Name='CALNENIX.DataAccess.ResultSetFactorySetupStrategy'/>" & strategies &
      "</ExecutionEnvironment><LDAPServers><Server Domain='EXAMPLE' ServerName='127.0.0.1' Port='" & LdapPort & "' UseSecureLDAP='false' UseBasicAuth='true' " &
      "IsActiveDirectory='false' IDAttribute='uid' SearchFilter='(|(uid={0}*)(cn={0}*))' BaseDN='ou=people,dc=example,dc=org'/></LDAPServers></MilerelSettings>")
    Settings.Values("AutoUpdater.StorageRootFolder") = Path.Combine(Root, "storage")
    Settings.Values("PersistentBroadcasting.Enabled") = "false"
    GlobalConfigurationSettingsContainer.ConfigurationSettings = Settings

    Dim ds As New DataSet_Installation()
    ds.EnforceConstraints = False
    AddRow(ds.DataTable_Association, "AssociationID", 1, "AssociationName", "ASSOC")
    AddRow(ds.DataTable_Environment, "AssociationID", 1, "EnvironmentID", 2, "EnvironmentName", "TEST")
    AddRow(ds.DataTable_Version, "AssociationID", 1, "EnvironmentID", 2, "VersionID", 3, "VersionName", "1")
    AddRow(ds.DataTable_AppType, "AssociationID", 1, "EnvironmentID", 2, "AppTypeID", 4, "AppTypeName", "SERVER")
    AddRow(ds.DataTable_Database, "VersionID", 3, "DatabaseID", 5, "DatabaseName", "CALNENIX", "ConnectionString", ConnectionString)
    AddRow(ds.DataTable_AppInstance, "VersionID", 3, "AppTypeID", 4, "FullRelativeUri", "ASSOC/TEST",
      "ServerConfig", "<Server><UploadRoots>" &
        "<UploadRoot Name='Images' Path='" & Path.Combine(Root, "uploads", "##DBNAME##", "img") & "'/>" &
        "<UploadRoot Name='Documents' Path='" & Path.Combine(Root, "uploads", "##DBNAME##", "doc") & "'/>" &
      "</UploadRoots></Server>")
    GlobalInstallationInfoContainer.Instance.DataSet_Installation = ds

    Seat = New SeatInformation() With {.AssociationName = "ASSOC", .EnvironmentName = "TEST", .VersionName = "1",
      .AppTypeName = "SERVER", .DatabaseName = "CALNENIX", .Login = "ALICE", .InstanceId = 1}

    SecureAssemblyLoadingUtility.SecureAssemblyLoadingStrategy = New DummyAssemblyLoadingStrategy()
    SetUpEnvironmentUtility.SetUp()
  End Sub

  <TearDown()> Public Sub RemoveFiles()
    Try
      Directory.Delete(Root, True)
    Catch ex As IOException
    End Try
  End Sub

  Private Shared Sub AddRow(ByVal table As DataTable, ByVal ParamArray namesAndValues() As Object)
    Dim row = table.NewRow()
    For i = 0 To namesAndValues.Length - 1 Step 2
      row(CStr(namesAndValues(i))) = namesAndValues(i + 1)
    Next
    table.Rows.Add(row)
  End Sub

  ''' <summary>Sends a request as the logged-in seat (or as the given one) through the server's dispatcher.</summary>
  Public Shared Function Send(ByVal request As MessageWithAccessToken, Optional ByVal seat As SeatInformation = Nothing) As IMessage
    request.NetworkAccessToken = New NetworkAccessToken(If(seat, TestEnvironment.Seat), Nothing)
    Return DictionaryBasedMessageDispatchingStrategy.Instance.ProcessSync(request)
  End Function

  ''' <summary>Runs SQL on the test database (test data of the SQL jobs).</summary>
  Public Shared Function Sql(ByVal text As String, ByVal ParamArray namesAndValues() As Object) As Object
    Using conn As New SqlClient.SqlConnection(ConnectionString)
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
