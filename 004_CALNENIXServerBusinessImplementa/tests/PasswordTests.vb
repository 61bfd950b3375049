' Drives the password messages the way the client does. Initiate asks for an RSA key, a key id and
' a salt; the new password's database hash is RSA-encrypted with that key; and for a change, the
' old password's database hash is rehashed with the salt. Change and CreatePassword call Initiate
' first because the following request names the KeyID it returned. RemoveUser resets the user and
' its password history before each test. SignIn builds a separate client for the user and pings
' through it, so a wrong password shows up as InvalidPasswordException.
Imports System.Security.Cryptography
Imports CALNENIX.Client.Implementation.Security.Authentication
Imports CALNENIX.Messaging
Imports CALNENIX.Security
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.BusinessMessages.SecurityManagement
Imports CALNENIX.Server.ResourceStorage.Ping

''' <summary>
''' Password management as the client drives it: the server hands out an RSA key and a salt, the client sends the old
''' password's hash salted and the new one RSA-encrypted. The user logs in through a client of its own.
''' </summary>
<TestFixture()> Public Class PasswordTests

  Private Const Login As String = "PWUSER"

  <SetUp()> Public Sub RemoveUser()
    ' Passing Nothing as the password, together with clearing the history table below, gives each
    ' test a user with an empty password history.
    Users.Create(Login, Nothing)
    TestEnvironment.Sql(TestEnvironment.DatabaseName, "DELETE FROM PSM_USER_PASSWORD_HISTORY WHERE USER_ID = @p0", Login)
  End Sub

  Private Shared Function Hash(ByVal password As String) As Byte()
    ' The database hash is computed from the login and the password, with Nothing as the first
    ' argument. Its result is both what RSA encrypts for the server and what the network hash is
    ' salted from.
    Return PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, Login, password)
  End Function

  Private Shared Function Initiate(Optional ByVal client As IMessageProcessor = Nothing) As InitiatePasswordChangeResponse
    Return CType(TestEnvironment.Send(New InitiatePasswordChangeRequest(), client), InitiatePasswordChangeResponse)
  End Function

  ''' <summary>
  ''' PersistKeyInCsp False keeps the imported public key out of the key store, and Encrypt with
  ''' False uses PKCS#1 v1.5 padding rather than OAEP.
  ''' </summary>
  Private Shared Function EncryptFor(ByVal key As InitiatePasswordChangeResponse, ByVal password As String) As Byte()
    Using rsa As New RSACryptoServiceProvider()
      rsa.PersistKeyInCsp = False
      rsa.ImportParameters(key.RSAParameters)
      Return rsa.Encrypt(Hash(password), False)
    End Using
  End Function

  Private Shared Sub Change(ByVal client As IMessageProcessor, ByVal oldPassword As String, ByVal newPassword As String)
    Dim key = Initiate(client)
    ' Both the Initiate call and the change request go through the same client, so the KeyID is
    ' used on the connection of the user it was issued to.
    TestEnvironment.Send(New ChangePasswordRequest() With {.Login = Login, .LoginUser = Login, .KeyID = key.KeyID, .PasswordRepeatLimit = 3,
      .PreviousPassword = PasswordHashsumCalculationHelper.CalculateNetworkHashsum(Hash(oldPassword), key.SaltForPreviousPassword),
      .NewPasswordHashsumEncrypted = EncryptFor(key, newPassword)}, client)
  End Sub

  ''' <summary>The logged-in seat (an administrator) gives the user a password.</summary>
  Private Shared Sub CreatePassword(ByVal password As String)
    Dim key = Initiate()
    ' Login is the user whose password is set, while LoginUser is the administrator's login from
    ' Users.Login; both requests go through the default client.
    TestEnvironment.Send(New CreateNewPasswordRequest() With {.Login = Login, .LoginUser = Users.Login, .KeyID = key.KeyID,
      .NewPasswordHashsumEncrypted = EncryptFor(key, password)})
  End Sub

  ''' <summary>Logs the user in with the password through a client of its own.</summary>
  Private Shared Function SignIn(ByVal password As String) As ClientSideAuthenticationProxy
    Dim client = Users.Client(Login, password)
    ' The ping is the first request sent through the new client, and the tests rely on it to throw
    ' InvalidPasswordException when the password is wrong.
    client.ProcessSync(New PingRequestResponse())
    Return client
  End Function

  <Test()> Public Sub NewPasswordCreatedForAUserWithoutOneLetsTheUserLogIn()
    CreatePassword("first secret")

    SignIn("first secret")
    Assert.Throws(Of InvalidPasswordException)(Sub() SignIn("other"))
  End Sub

  <Test()> Public Sub ChangedPasswordLogsInAndTheOldAndHistoryPasswordsAreRefused()
    ' a password and no history yet: the first change runs with an empty history
    Users.Create(Login, "first secret")
    Dim client = SignIn("first secret")

    Change(client, "first secret", "second secret")
    SignIn("second secret")
    Assert.Throws(Of InvalidPasswordException)(Sub() SignIn("first secret"))

    ' the change wrote the new password to the history, so it cannot be set again; a wrong old password changes nothing
    Assert.Throws(Of Exception)(Sub() Change(client, "second secret", "second secret"))
    Assert.Throws(Of InvalidPasswordException)(Sub() Change(client, "wrong", "third secret"))
    SignIn("second secret")
  End Sub

  <Test()> Public Sub ChangeRequestForAnotherLoginChangesOnlyTheTokensUser()
    ' PWOTHER gets a fixed three-byte value so that the test can later check, byte for byte, that
    ' the value is unchanged.
    TestEnvironment.Sql(TestEnvironment.DatabaseName, "DELETE FROM PSM_USER_PASSWORD WHERE USER_ID = @p0", "PWOTHER")
    TestEnvironment.Sql(TestEnvironment.DatabaseName, "INSERT INTO PSM_USER_PASSWORD (USER_ID, PASSWORD) VALUES (@p0, @p1)", "PWOTHER", New Byte() {1, 2, 3})
    CreatePassword("first secret")
    Dim client = SignIn("first secret")

    Dim key = Initiate(client)
    ' Login names PWOTHER while the token belongs to the test user. The test expects the token
    ' user's password to change, as the SignIn with the new password below shows.
    TestEnvironment.Send(New ChangePasswordRequest() With {.Login = "PWOTHER", .LoginUser = Login, .KeyID = key.KeyID,
      .PreviousPassword = PasswordHashsumCalculationHelper.CalculateNetworkHashsum(Hash("first secret"), key.SaltForPreviousPassword),
      .NewPasswordHashsumEncrypted = EncryptFor(key, "second secret")}, client)

    CollectionAssert.AreEqual(New Byte() {1, 2, 3}, CType(TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT PASSWORD FROM PSM_USER_PASSWORD WHERE USER_ID = @p0", "PWOTHER"), Byte()))
    SignIn("second secret")
  End Sub

  <Test()> Public Sub UpdateStatisticsRecordsTheLogoutTime()
    CreatePassword("first secret")
    Dim client = SignIn("first secret")
    Dim loginId = CType(client.CurrentNetworkAccessToken, NetworkAccessToken).SeatInformation.InstanceId
    ' Adds a second history row for the same user, 30 days old, with an id 1000 above the current
    ' login's. The checks below expect the logout time on the current login's row, found by its
    ' InstanceId, and a single history row left for the user.
    TestEnvironment.Sql(TestEnvironment.DatabaseName, "INSERT INTO PSM_USER_LOGIN_HISTORY (PSM_USER_LOGIN_HISTORY_ID, USER_ID, LOGIN_TIMESTAMP, CONCURRENCY_ID) VALUES (@p0, @p1, DATEADD(DAY, -30, GETDATE()), @p2)", loginId + 1000, Login, 0)
    Dim logout = New Date(2026, 3, 4, 17, 30, 0)

    Dim response = CType(TestEnvironment.Send(New UpdateStatisticsRequest() With {.Login = Login, .LogoutTime = logout, .UpdateLogoutTimeFlag = True}, client), UpdateStatisticsResponse)

    Assert.IsTrue(response.Success)
    Assert.AreEqual(logout, CDate(TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT LOGOUT_TIMESTAMP FROM PSM_USER_LOGIN_HISTORY WHERE PSM_USER_LOGIN_HISTORY_ID = @p0", loginId)))
    Assert.AreEqual(1, CInt(TestEnvironment.Sql(TestEnvironment.DatabaseName, "SELECT COUNT(*) FROM PSM_USER_LOGIN_HISTORY WHERE USER_ID = @p0", Login)))
  End Sub
End Class
