Imports CALNENIX.Configuration
Imports CALNENIX.Enumerations.Configuration
Imports CALNENIX.Messaging.Delivery
Imports CALNENIX.Security
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.ResourceStorage.Authentication
Imports CALNENIX.Server.ResourceStorage.Ping
Imports CALNENIX.Transport.RemoteTransport

''' <summary>
''' Sign-in through the client's authentication proxy against the server: password (user database on the SQL Server
''' stand-in), LDAP and Active Directory (slapd standing in for the directory and the domain controller), the token
''' every later request carries, the login history and the lock after repeated failures.
''' </summary>
<TestFixture()> Public Class AuthenticationTests

  ''' <summary>The client's Config.xml: which logins with a domain go to LDAP and which to Active Directory.</summary>
  Private Shared Sub ClientConfig(ByVal ldap As Boolean, ByVal activeDirectory As Boolean)
    Dim folder = Path.Combine(TestEnvironment.WorkFolder, "Config")
    Directory.CreateDirectory(folder)
    File.WriteAllText(Path.Combine(folder, "Config.xml"), String.Format("<Configuration><Data><Section Name=""Settings"">" &
      "<Item Name=""UserInterface"" EnableLDAPIntegration=""{0}"" EnableActiveDirectoryIntegration=""{1}""/></Section></Data></Configuration>",
      ldap.ToString().ToLower(), activeDirectory.ToString().ToLower()))
    Manager.Instance.FlushObject("Config.xml", ConfigurationObjectType.Settings)
  End Sub

  <TestFixtureSetUp()> Public Sub AddConfigSource()
    Manager.Instance.AddSource("Tests", Path.Combine(TestEnvironment.WorkFolder, "Config"), ConfigurationSourceType.FileSystemFolder, ConfigurationLayerType.Base)
  End Sub

  Private Shared Function Ping(ByVal client As CALNENIX.Messaging.IMessageProcessor) As PingRequestResponse
    Return CType(client.ProcessSync(New PingRequestResponse()), PingRequestResponse)
  End Function

  ''' <summary>The configured client signs in with the configured password on its first signed request.</summary>
  <Test()> Public Sub PasswordLoginGivesATokenThatLaterRequestsCarry()
    Dim reply = Ping(GlobalMessageDeliveryStrategyContainer.MessageProcessor)
    Dim token = CType(reply.NetworkAccessToken, NetworkAccessToken)
    Assert.AreEqual(Users.Login, token.SeatInformation.Login)
    Assert.AreEqual(TestEnvironment.SaltID, token.SaltID)

    Dim raw As New RemoteClientDeliveryStrategy(TestEnvironment.ServerUri)
    Assert.IsNotNull(CType(raw.ProcessSync(New PingRequestResponse() With {.NetworkAccessToken = token}), PingRequestResponse).NetworkAccessToken)
  End Sub

  <Test()> Public Sub RequestsWithoutOrWithATamperedTokenAreRefused()
    Dim raw As New RemoteClientDeliveryStrategy(TestEnvironment.ServerUri)
    Assert.Throws(Of ApplicationSecurityException)(Sub() raw.ProcessSync(New PingRequestResponse()))

    Dim token = Ping(Users.Client(Users.Login, Users.Password)).NetworkAccessToken
    CType(token, NetworkAccessToken).SeatInformation.Login = "admin"
    Assert.Throws(Of InvalidAccessTokenException)(Sub() raw.ProcessSync(New PingRequestResponse() With {.NetworkAccessToken = token}))

    ' A preliminary token (as StartAuthentication hands out) opens nothing but the password check.
    Dim start = CType(raw.ProcessSync(New StartAuthenticationRequest() With {.SeatInformation = TestEnvironment.Seat(Users.Login)}), ClientVersionApprovedResponse)
    Assert.Throws(Of ApplicationSecurityException)(Sub() raw.ProcessSync(New PingRequestResponse() With {.NetworkAccessToken = start.NetworkAccessToken}))
  End Sub

  <Test()> Public Sub UserOptionsComeBackForASeat()
    Dim options = CType(GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New UserOptionsRequest() With {.SeatInformation = TestEnvironment.Seat(Users.Login)}), UserOptionsResponse)
    Assert.AreEqual(Users.Login, options.UserId)
    Assert.AreEqual("EN", options.Language)
    Assert.AreEqual("ORG1", options.OrgId)
    Assert.AreEqual("UNIT1", options.OrgUnitId)
    Assert.AreEqual("Y", TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT SUCCESSFUL_FLAG FROM PSM_USER_LOGIN_HISTORY WHERE PSM_USER_LOGIN_HISTORY_ID = @p0", options.InstanceId))

    Assert.Throws(Of InvalidLoginException)(Sub() GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New UserOptionsRequest() With {.SeatInformation = TestEnvironment.Seat("nobody")}))
  End Sub

  ''' <summary>A seat whose user database cannot be reached learns why, instead of getting no answer.</summary>
  <Test()>
  Public Sub UnreachableUserDatabaseIsReportedToTheClient()
    Dim seat = TestEnvironment.Seat(Users.Login)
    seat.DatabaseName = "DOWN"
    Assert.Throws(Of System.Data.SqlClient.SqlException)(Sub() GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New UserOptionsRequest() With {.SeatInformation = seat}))
  End Sub

  ''' <summary>Each refused password is recorded as a failed login; after six of them the account is locked.</summary>
  <Test()> Public Sub RefusedPasswordsAreCountedAndLockTheAccount()
    Users.Create("locky", "Right1")
    For attempt = 1 To 6
      Assert.Throws(Of InvalidPasswordException)(Sub() Ping(Users.Client("locky", "Wrong1")))
    Next
    Assert.AreEqual(6, TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT COUNT(*) FROM PSM_USER_LOGIN_HISTORY WHERE USER_ID = @p0 AND SUCCESSFUL_FLAG = @p1", "locky", "N"))

    Dim ex = Assert.Throws(Of Exception)(Sub() Ping(Users.Client("locky", "Right1")))
    StringAssert.Contains("locked", ex.Message)
    Assert.AreEqual("Y", TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT LOCKED_FLAG FROM PSM_USER WHERE USER_ID = @p0", "locky"))
  End Sub

  ''' <summary>A user ID longer than the 19 characters the login history keeps is locked after six refused passwords too.</summary>
  <Test()> Public Sub RefusedPasswordsLockAnAccountWithALongUserId()
    Const longId As String = "longuser_abcdefghijklmn"
    Users.Create(longId, "Right1")
    TestEnvironment.Sql(TestEnvironment.DatabaseName, "DELETE FROM PSM_USER_LOGIN_HISTORY WHERE USER_ID = @p0", longId.Substring(0, 19))
    For attempt = 1 To 6
      Assert.Throws(Of InvalidPasswordException)(Sub() Ping(Users.Client(longId, "Wrong1")))
    Next

    Dim ex = Assert.Throws(Of Exception)(Sub() Ping(Users.Client(longId, "Right1")))
    StringAssert.Contains("locked", ex.Message)
  End Sub

  <Test()> Public Sub LdapLoginChecksThePasswordInTheDirectory()
    ClientConfig(ldap:=True, activeDirectory:=False)
    Users.Create("JDOE", Nothing, TestEnvironment.LdapDomain & "\jdoe")
    Users.CreateInDirectory("jdoe", "DirSecret1")

    Dim token = CType(Ping(Users.Client(TestEnvironment.LdapDomain & "\jdoe", "DirSecret1")).NetworkAccessToken, NetworkAccessToken)
    Assert.AreEqual(TestEnvironment.LdapDomain & "\jdoe", token.SeatInformation.Login)
    Assert.Throws(Of InvalidPasswordException)(Sub() Ping(Users.Client(TestEnvironment.LdapDomain & "\jdoe", "Wrong1")))
  End Sub

  ''' <summary>The domain controller of the machine's domain is the directory configured for that domain.</summary>
  <Test()>
  Public Sub ActiveDirectoryLoginChecksThePasswordWithTheDomain()
    ClientConfig(ldap:=False, activeDirectory:=True)
    Dim login = System.Environment.UserDomainName & "\adam"
    Users.Create("ADAM", Nothing, login)
    Users.CreateInDirectory("adam", "DirSecret2")

    Dim token = CType(Ping(Users.Client(login, "DirSecret2")).NetworkAccessToken, NetworkAccessToken)
    Assert.AreEqual(login, token.SeatInformation.Login)
    Assert.Throws(Of InvalidLoginException)(Sub() Ping(Users.Client(login, "Wrong2")))
  End Sub
End Class
