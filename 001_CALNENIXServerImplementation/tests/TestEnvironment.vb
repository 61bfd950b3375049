' Builds one server and one client in the same process for the whole test namespace.
' StartServerAndClient picks a free port and creates a work folder with server and client storage
' for the snapshot. It writes an installation file with a freshly generated salt, loads an XML
' settings document listing the setup strategies, and hands it to SetUpEnvironmentUtility. That
' utility brings up the server side, the TCP channel and the client side. Settings.Values supplies
' the keyed values those strategies read, such as the storage root and the server URI. Sql, Seat
' and ConnectionString are helpers the other test files use, and RemoveFiles deletes the work
' folder at the end.
Imports System.Data.SqlClient
Imports System.Xml
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.ExecutionEnvironment
Imports CALNENIX.ExecutionEnvironment.Security
Imports CALNENIX.Messaging
Imports CALNENIX.Security.Network

''' <summary>
''' One application server for all tests, set up in this process from its setup strategies (installation info from a
''' file the test writes, a TCP channel on a free loopback port), and the client side set up the same way: remote
''' delivery to that port, the seat from the settings, the authentication proxy and the on-demand file provider.
''' The user database is the SQL Server stand-in (CALNENIX_SQL_PORT, default 14330), the directory slapd
''' (CALNENIX_LDAP_PORT, default 3389).
''' </summary>
<SetUpFixture()> Public Class TestEnvironment

  Public Const Association As String = "Demo", Environment As String = "Dev", Version As String = "1.0", AppType As String = "Client", DatabaseName As String = "DEMO"
  Public Const Snapshot As String = "Demo/Dev/1.0/Client"
  Public Const LdapDomain As String = "EXAMPLE"

  ''' <summary>
  ''' Environment variables override the SQL and directory ports, and If falls back to the default
  ''' only when the variable is not set.
  ''' </summary>
  Public Shared SqlPort As String = If(System.Environment.GetEnvironmentVariable("CALNENIX_SQL_PORT"), "14330")
  Public Shared LdapPort As String = If(System.Environment.GetEnvironmentVariable("CALNENIX_LDAP_PORT"), "3389")
  Public Shared Settings As New TestSettings()
  Public Shared WorkFolder, StorageRoot, ClientRoot, ServerUri As String
  ''' <summary>
  ''' SaltID is written into the installation file's salt row, and the authentication tests compare
  ''' it with the token's SaltID.
  ''' </summary>
  Public Shared SaltID As Integer = 7

  Public Shared Function ConnectionString(ByVal database As String) As String
    ' Only the catalog changes between databases. Pooling is off, so each connection that Sql
    ' opens is really closed when disposed.
    Return String.Format("Data Source=127.0.0.1,{0};Initial Catalog={1};User ID=sa;Password=sa;Pooling=false", SqlPort, database)
  End Function

  ''' <summary>Runs one statement on the stand-in, values as @p0, @p1, ...</summary>
  Public Shared Function Sql(ByVal database As String, ByVal statement As String, ByVal ParamArray values() As Object) As Object
    ' Each call opens and disposes its own connection, so statements share no transaction or
    ' session state.
    Using connection As New SqlConnection(ConnectionString(database))
      connection.Open()
      Using command = connection.CreateCommand()
        command.CommandText = statement
        For i = 0 To values.Length - 1
          ' Parameters are named by position, so values(0) is @p0. A Nothing value is sent as
          ' DBNull, which is how Users.Create stores a NULL network ID.
          command.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
        Next
        ' ExecuteScalar returns the first column of the first row, or Nothing when no row comes
        ' back, which the tests use to check that a row is gone.
        Return command.ExecuteScalar()
      End Using
    End Using
  End Function

  ''' <summary>The seat a client of this installation sends, as the seat provider builds it.</summary>
  Public Shared Function Seat(ByVal login As String) As SeatInformation
    ' A new ClientGuid on each call makes every seat distinct, and the other fields are this
    ' installation's constants. Callers change fields such as DatabaseName or AssociationName
    ' afterwards.
    Return New SeatInformation() With {.ClientGuid = Guid.NewGuid().ToString("N"), .AssociationName = Association, .EnvironmentName = Environment,
                                       .VersionName = Version, .DatabaseName = DatabaseName, .AppTypeName = AppType, .Login = login}
  End Function

  ''' <summary>The installation as the server's installation file holds it, with one salt (and more server config).</summary>
  Public Shared Function InstallationXml(ByVal salt As Byte(), Optional ByVal moreServerConfig As String = "") As String
    ' The server config is escaped because it is stored as text inside the ServerConfig element.
    ' It names the resource discovery strategy, and moreServerConfig from AddServices goes inside
    ' it.
    Dim serverConfig = System.Security.SecurityElement.Escape("<ServerConfig><AutoUpdater ResourceDiscoveryStrategyAssembly=""CALNENIX.Common.dll"" " &
                                                "ResourceDiscoveryStrategyClassName=""CALNENIX.Server.ResourceStorage.FileSystemStorage.BasicMilerelResourceDiscoveryStrategy""/>" & moreServerConfig & "</ServerConfig>")
    ' IDs tie the rows together: association 1, environment 10, version 100 with default database
    ' 1000, app type 5, and the app instance at the snapshot URI. The second database, DOWN, is
    ' the one the unreachable-database test selects.
    Return "<DataSet_Installation xmlns=""http://tempuri.org/DataSet_Installation.xsd"">" &
      "<DataTable_Association><AssociationID>1</AssociationID><AssociationName>" & Association & "</AssociationName><DefaultEnvironmentID>10</DefaultEnvironmentID></DataTable_Association>" &
      "<DataTable_Environment><AssociationID>1</AssociationID><EnvironmentName>" & Environment & "</EnvironmentName><EnvironmentID>10</EnvironmentID></DataTable_Environment>" &
      "<DataTable_Version><VersionID>100</VersionID><EnvironmentID>10</EnvironmentID><AssociationID>1</AssociationID><VersionName>" & Version & "</VersionName><DefaultDatabaseID>1000</DefaultDatabaseID></DataTable_Version>" &
      "<DataTable_AppType><AppTypeID>5</AppTypeID><EnvironmentID>10</EnvironmentID><AssociationID>1</AssociationID><AppTypeName>" & AppType & "</AppTypeName></DataTable_AppType>" &
      "<DataTable_AppInstance><AssociationID>1</AssociationID><EnvironmentID>10</EnvironmentID><VersionID>100</VersionID><AppTypeID>5</AppTypeID>" &
      "<ServerConfig>" & serverConfig & "</ServerConfig><FullRelativeUri>" & Snapshot & "</FullRelativeUri></DataTable_AppInstance>" &
      "<DataTable_Database><DatabaseID>1000</DatabaseID><ConnectionString>" & System.Security.SecurityElement.Escape(ConnectionString(DatabaseName)) & "</ConnectionString><DatabaseName>" & DatabaseName & "</DatabaseName><AssociationID>1</AssociationID><VersionID>100</VersionID><EnvironmentID>10</EnvironmentID></DataTable_Database>" &
      "<DataTable_Database><DatabaseID>1001</DatabaseID><ConnectionString>Data Source=127.0.0.1,1;Initial Catalog=DOWN;Connect Timeout=3</ConnectionString><DatabaseName>DOWN</DatabaseName><AssociationID>1</AssociationID><VersionID>100</VersionID><EnvironmentID>10</EnvironmentID></DataTable_Database>" &
      "<DataTable_Salt><SaltID>" & SaltID & "</SaltID><Content>" & Convert.ToBase64String(salt) & "</Content><EnvironmentID>10</EnvironmentID><AssociationID>1</AssociationID></DataTable_Salt>" &
      "</DataSet_Installation>"
  End Function

  <SetUp()> Public Sub StartServerAndClient()
    ' The port also names the work folder, so runs on different ports use separate folders.
    Dim port = TestSettings.FreePort()
    WorkFolder = Path.Combine(Path.GetTempPath(), "calnenix-001-tests-" & port)
    StorageRoot = Path.Combine(WorkFolder, "storage")
    ClientRoot = Path.Combine(WorkFolder, "client")
    Directory.CreateDirectory(Path.Combine(StorageRoot, Snapshot))
    Directory.CreateDirectory(Path.Combine(ClientRoot, Snapshot))
    ' Both strings start empty and AddServices may fill them. Without an implementation of the
    ' partial method, the call is dropped and they stay empty.
    Dim services = "", serverConfig = ""
    AddServices(services, serverConfig)
    File.WriteAllText(Path.Combine(WorkFolder, "installation.xml"), InstallationXml(CALNENIX.Shared.Algorithms.GeneralUtilityFunctions.GenerateSalt(), serverConfig))
    ServerUri = "tcp://127.0.0.1:" & port & "/MessagingService.rem"

    ' Server strategies are listed first: dispatching, installation info from the file written
    ' above, packing, the consumers, then AddServices' strategies before the server-side proxy,
    ' the TCP channel and the messaging server. Client strategies come last. The two directory
    ' entries share host and port: one serves the EXAMPLE domain with a base DN, the other the
    ' machine's own domain name, which the Active Directory test uses.
    Settings.Document.LoadXml("<MilerelSettings><ExecutionEnvironment>" &
      Strategy("CALNENIX.dll", "CALNENIX.Messaging.Dispatching.DictionaryBasedMessageDispatchingStrategySetupStrategy") &
      Strategy("CALNENIX.Server.Implementation.dll", "CALNENIX.Server.Implementation.InstallationDatabase.FileSystemSupport.InstallationInfoFileLoaderSetupStrategy", "<path>" & Path.Combine(WorkFolder, "installation.xml") & "</path>") &
      Strategy("CALNENIX.Common.dll", "CALNENIX.Server.ResourceStorage.FileSystemStorage.BasicResourcePackingStrategySetupStrategy") &
      Strategy("CALNENIX.Server.Implementation.dll", "CALNENIX.Server.Implementation.Ping.PingServicesSetupStrategy") &
      Strategy("CALNENIX.Server.Implementation.dll", "CALNENIX.Server.Implementation.InstallationDatabase.ClientInstallationInfoRequestConsumerSetupStrategy") &
      Strategy("CALNENIX.Server.Implementation.dll", "CALNENIX.Server.Implementation.AutoUpdater.AutoUpdaterServicesSetupStrategy") &
      Strategy("CALNENIX.Server.Implementation.dll", "CALNENIX.Server.Implementation.Security.Authentication.AuthenticationServicesSetupStrategy") & services &
      Strategy("CALNENIX.Server.Implementation.dll", "CALNENIX.Server.Implementation.Security.Authentication.ServerSideAuthenticationProxySetupStrategy") &
      Strategy("CALNENIX.dll", "CALNENIX.Transport.Tcp.MilerelRemotingChannelSetupStrategy", "<Port>" & port & "</Port><bindTo>127.0.0.1</bindTo>") &
      Strategy("CALNENIX.dll", "CALNENIX.Messaging.ServerSideImplementation.SimpleMessagingServerSetupStrategy") &
      Strategy("CALNENIX.dll", "CALNENIX.Transport.RemoteTransport.RemoteClientDeliveryStrategySetupStrategy") &
      Strategy("CALNENIX.Client.Implementation.dll", "CALNENIX.Client.Implementation.Security.Authentication.ImmediateSeatInformationProviderSetupStrategy") &
      Strategy("CALNENIX.Client.Implementation.dll", "CALNENIX.Client.Implementation.Security.Authentication.ClientSideAuthenticationProxySetupStrategy") &
      Strategy("CALNENIX.Client.Implementation.dll", "CALNENIX.Client.Implementation.AutoUpdater.OnDemand.MilerelOnDemandFileProviderSetupStrategy",
               "<StorageRootFolder>" & ClientRoot & "</StorageRootFolder><SnapshotRelativeUri>" & Snapshot & "</SnapshotRelativeUri>") &
      "</ExecutionEnvironment>" &
      "<LDAPServers><Server Domain=""" & LdapDomain & """ ServerName=""127.0.0.1"" Port=""" & LdapPort & """ UseSecureLDAP=""false"" LDAPVersion=""3"" UseBasicAuth=""true"" IsActiveDirectory=""false"" SearchFilter=""(uid={0})"" IDAttribute=""uid"" BaseDN=""ou=people,dc=example,dc=org""/>" &
      "<Server Domain=""" & System.Environment.UserDomainName & """ ServerName=""127.0.0.1"" Port=""" & LdapPort & """ UseSecureLDAP=""false"" UseBasicAuth=""true"" SearchFilter=""(uid={0})"" IDAttribute=""uid""/></LDAPServers>" &
      "</MilerelSettings>")
    With Settings.Values
      .Item("AutoUpdater.StorageRootFolder") = StorageRoot
      .Item("InstallationDatabase.DatabaseConnectionString") = ConnectionString("CALNENIX_INSTALLATION")
      .Item("DatabaseMangling.VersionToken") = "_"
      .Item("Remoting.ApplicationServer.URI") = ServerUri
      .Item("SeatInformation.AssociationName") = Association
      .Item("SeatInformation.EnvironmentName") = Environment
      .Item("SeatInformation.VersionName") = Version
      .Item("SeatInformation.DatabaseName") = DatabaseName
      .Item("SeatInformation.AppTypeName") = AppType
      ' These SeatInformation entries make the configured client sign in as Users.Login with
      ' Users.Password.
      .Item("SeatInformation.Login") = Users.Login
      .Item("SeatInformation.Password") = Users.Password
    End With
    ' The settings are installed globally before SetUpEnvironmentUtility.SetUp runs the listed
    ' strategies.
    GlobalConfigurationSettingsContainer.ConfigurationSettings = Settings
    SecureAssemblyLoadingUtility.SecureAssemblyLoadingStrategy = New DummyAssemblyLoadingStrategy()
    SetUpEnvironmentUtility.SetUp()
    ' The default user is created last, so the configured client's first signed request finds it
    ' in the user database.
    Users.Create(Users.Login, Users.Password)
  End Sub

  ''' <summary>A test project that links this file adds the setup strategies of its consumers and its server config here.</summary>
  Partial Private Shared Sub AddServices(ByRef strategies As String, ByRef serverConfig As String)
  End Sub

  Private Shared Function Strategy(ByVal assembly As String, ByVal name As String, Optional ByVal content As String = "") As String
    ' Builds one SetupStrategy element from the assembly file, the class name and optional inner
    ' XML, such as the port or the installation file path.
    Return "<SetupStrategy Path=""" & assembly & """ Name=""" & name & """>" & content & "</SetupStrategy>"
  End Function

  <TearDown()> Public Sub RemoveFiles()
    ' Deleting recursively removes both storages, the installation file and the Config folder that
    ' the authentication tests write.
    Directory.Delete(WorkFolder, True)
  End Sub
End Class
