Imports System.Security.Cryptography
Imports CALNENIX.Security
Imports CALNENIX.Security.Network
Imports CALNENIX.Server.BusinessMessages.SecurityManagement
Imports CALNENIX.Server.Implementation.Security.Authentication

''' <summary>
''' Password management as the client drives it: the server hands out an RSA key and a salt, the client sends the old
''' password's hash salted and the new one RSA-encrypted. A login checks the stored hash the same way as
''' AuthenticationSecurityServices.ValidateIncomingPassword does here.
''' </summary>
<TestFixture()> Public Class PasswordTests

  Private Const Login As String = "PWUSER"
  Private _seat As SeatInformation

  <SetUp()> Public Sub RemoveUser()
    _seat = New SeatInformation() With {.AssociationName = "ASSOC", .EnvironmentName = "TEST", .VersionName = "1",
      .AppTypeName = "SERVER", .DatabaseName = "CALNENIX", .Login = Login, .InstanceId = 9001}
    TestEnvironment.Sql("DELETE FROM PSM_USER_PASSWORD WHERE USER_ID = @id", "@id", Login)
    TestEnvironment.Sql("DELETE FROM PSM_USER_PASSWORD_HISTORY WHERE USER_ID = @id", "@id", Login)
    TestEnvironment.Sql("DELETE FROM PSM_USER_LOGIN_HISTORY WHERE USER_ID = @id", "@id", Login)
  End Sub

  Private Shared Function Hash(ByVal password As String) As Byte()
    Return PasswordHashsumCalculationHelper.CalculatePasswordDatabaseHashsum(Nothing, Login, password)
  End Function

  Private Function Initiate() As InitiatePasswordChangeResponse
    Return CType(TestEnvironment.Send(New InitiatePasswordChangeRequest(), _seat), InitiatePasswordChangeResponse)
  End Function

  Private Shared Function EncryptFor(ByVal key As InitiatePasswordChangeResponse, ByVal password As String) As Byte()
    Using rsa As New RSACryptoServiceProvider()
      rsa.PersistKeyInCsp = False
      rsa.ImportParameters(key.RSAParameters)
      Return rsa.Encrypt(Hash(password), False)
    End Using
  End Function

  Private Sub Change(ByVal oldPassword As String, ByVal newPassword As String)
    Dim key = Initiate()
    TestEnvironment.Send(New ChangePasswordRequest() With {.Login = Login, .LoginUser = Login, .KeyID = key.KeyID, .PasswordRepeatLimit = 3,
      .PreviousPassword = PasswordHashsumCalculationHelper.CalculateNetworkHashsum(Hash(oldPassword), key.SaltForPreviousPassword),
      .NewPasswordHashsumEncrypted = EncryptFor(key, newPassword)}, _seat)
  End Sub

  Private Sub SignIn(ByVal password As String)
    Dim salt = CALNENIX.Shared.Algorithms.GeneralUtilityFunctions.GenerateSalt()
    AuthenticationSecurityServices.ValidateIncomingPassword(_seat, salt, PasswordHashsumCalculationHelper.CalculateNetworkHashsum(Hash(password), salt))
  End Sub

  <Test()> Public Sub NewPasswordCreatedForAUserWithoutOneLetsTheUserLogIn()
    Dim key = Initiate()
    TestEnvironment.Send(New CreateNewPasswordRequest() With {.Login = Login, .LoginUser = "ALICE", .KeyID = key.KeyID,
      .NewPasswordHashsumEncrypted = EncryptFor(key, "first secret")})

    SignIn("first secret")
    Assert.Throws(Of InvalidPasswordException)(Sub() SignIn("other"))
  End Sub

  <Test()> Public Sub ChangedPasswordLogsInAndTheOldAndHistoryPasswordsAreRefused()
    Dim key = Initiate()
    TestEnvironment.Send(New CreateNewPasswordRequest() With {.Login = Login, .LoginUser = "ALICE", .KeyID = key.KeyID,
      .NewPasswordHashsumEncrypted = EncryptFor(key, "first secret")})

    Change("first secret", "second secret")
    SignIn("second secret")
    Assert.Throws(Of InvalidPasswordException)(Sub() SignIn("first secret"))

    ' a password from the history cannot come back, and a wrong old password changes nothing
    Assert.Throws(Of Exception)(Sub() Change("second secret", "first secret"))
    Assert.Throws(Of InvalidPasswordException)(Sub() Change("wrong", "third secret"))
    SignIn("second secret")
  End Sub

  <Test()> Public Sub ChangeRequestForAnotherLoginChangesOnlyTheTokensUser()
    TestEnvironment.Sql("DELETE FROM PSM_USER_PASSWORD WHERE USER_ID = @id", "@id", "PWOTHER")
    TestEnvironment.Sql("INSERT INTO PSM_USER_PASSWORD (USER_ID, PASSWORD) VALUES (@id, @pwd)", "@id", "PWOTHER", "@pwd", New Byte() {1, 2, 3})
    Dim key = Initiate()
    TestEnvironment.Send(New CreateNewPasswordRequest() With {.Login = Login, .LoginUser = "ALICE", .KeyID = key.KeyID,
      .NewPasswordHashsumEncrypted = EncryptFor(key, "first secret")})

    key = Initiate()
    TestEnvironment.Send(New ChangePasswordRequest() With {.Login = "PWOTHER", .LoginUser = Login, .KeyID = key.KeyID,
      .PreviousPassword = PasswordHashsumCalculationHelper.CalculateNetworkHashsum(Hash("first secret"), key.SaltForPreviousPassword),
      .NewPasswordHashsumEncrypted = EncryptFor(key, "second secret")}, _seat)

    CollectionAssert.AreEqual(New Byte() {1, 2, 3}, CType(TestEnvironment.Sql("SELECT PASSWORD FROM PSM_USER_PASSWORD WHERE USER_ID = @id", "@id", "PWOTHER"), Byte()))
    SignIn("second secret")
  End Sub

  <Test()> Public Sub UpdateStatisticsRecordsTheLogoutTime()
    TestEnvironment.Sql("INSERT INTO PSM_USER_LOGIN_HISTORY (PSM_USER_LOGIN_HISTORY_ID, USER_ID, LOGIN_TIMESTAMP, CONCURRENCY_ID) VALUES (9001, @id, GETDATE(), 0)", "@id", Login)
    TestEnvironment.Sql("INSERT INTO PSM_USER_LOGIN_HISTORY (PSM_USER_LOGIN_HISTORY_ID, USER_ID, LOGIN_TIMESTAMP, CONCURRENCY_ID) VALUES (9000, @id, DATEADD(DAY, -30, GETDATE()), 0)", "@id", Login)
    Dim logout = New Date(2026, 3, 4, 17, 30, 0)

    Dim response = CType(TestEnvironment.Send(New UpdateStatisticsRequest() With {.Login = Login, .LogoutTime = logout, .UpdateLogoutTimeFlag = True}, _seat), UpdateStatisticsResponse)

    Assert.IsTrue(response.Success)
    Assert.AreEqual(logout, CDate(TestEnvironment.Sql("SELECT LOGOUT_TIMESTAMP FROM PSM_USER_LOGIN_HISTORY WHERE PSM_USER_LOGIN_HISTORY_ID = 9001")))
    Assert.AreEqual(1, CInt(TestEnvironment.Sql("SELECT COUNT(*) FROM PSM_USER_LOGIN_HISTORY WHERE USER_ID = @id", "@id", Login)))
  End Sub
End Class
