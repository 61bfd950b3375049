' Each test asks the server for data through
' GlobalMessageDeliveryStrategyContainer.MessageProcessor and checks both the reply and what the
' server keeps in GlobalInstallationInfoContainer and in the CALNENIX_INSTALLATION database. The
' global container, the global loader and TestEnvironment.Settings are shared by every test, so a
' test that changes one puts it back in a Finally. The SQL loader test empties and reseeds the
' installation tables, swaps in the database loader and drives salt replenishing and reloading by
' hand. The user access tests send an ADD and then a DELETE, through the synchronous processor and
' through the consumer's asynchronous form.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Asynchronous
Imports CALNENIX.Messaging.Delivery
Imports CALNENIX.Security
Imports CALNENIX.Server.Implementation.InstallationDatabase
Imports CALNENIX.Server.Implementation.InstallationDatabase.SqlDatabaseSupport
Imports CALNENIX.Server.ResourceStorage.AutoUpdaterMessages
Imports CALNENIX.Server.ResourceStorage.InstallationDatabase

''' <summary>
''' A seat asks the server for its installation info; the server has it from its installation file or from the
''' installation database (on the SQL Server stand-in), whose salts it replenishes and reloads on its timers.
''' </summary>
<TestFixture()> Public Class InstallationInfoTests

  ''' <summary>
  ''' Only the association varies between calls; environment, app type and version always come from
  ''' TestEnvironment. The cast throws InvalidCastException if the processor answers with any other
  ''' response type.
  ''' </summary>
  Private Shared Function Ask(ByVal association As String) As DataSet_Installation
    Dim request As New ClientInstallationInfoRequest() With {.AssociationName = association, .EnvironmentName = TestEnvironment.Environment,
                                                             .AppTypeName = TestEnvironment.AppType, .VersionName = TestEnvironment.Version}
    Return CType(GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(request), ClientInstallationInfoResponse).InstallationInfo
  End Function

  ''' <summary>
  ''' The seat's copy keeps the names it needs, but the ConnectionString column is null and there
  ''' are no salt rows; the server's own copy still has them (see the SQL loader test).
  ''' </summary>
  <Test()> Public Sub SeatGetsItsInstallationInfoWithoutSecrets()
    Dim info = Ask(TestEnvironment.Association)
    Assert.AreEqual(TestEnvironment.Environment, info.DataTable_Environment(0).EnvironmentName)
    Assert.AreEqual(TestEnvironment.Version, info.DataTable_Version(0).VersionName)
    Assert.AreEqual(TestEnvironment.DatabaseName, info.DataTable_Database(0).DatabaseName)
    Assert.IsTrue(info.DataTable_Database(0).IsNull("ConnectionString"))
    Assert.AreEqual(0, info.DataTable_Salt.Count)
  End Sub

  ''' <summary>
  ''' An unknown association sent through Ask is not an error and returns an empty association
  ''' table. A signed request whose seat names that association is refused with an
  ''' ApplicationSecurityException whose message includes the name.
  ''' </summary>
  <Test()> Public Sub UnknownSeatsGetNothingOrTheLookupError()
    Assert.AreEqual(0, Ask("Nobody").DataTable_Association.Count)
    Dim seat = TestEnvironment.Seat(Users.Login)
    seat.AssociationName = "Nobody"
    Dim ex = Assert.Throws(Of ApplicationSecurityException)(Sub() GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New ListAlwaysDeliveredResourcesRequest() With {.SeatInformation = seat}))
    StringAssert.Contains("Nobody", ex.Message)
  End Sub

  ''' <summary>
  ''' The SQL loader reads the snapshot procedure and adds a salt per environment; replenishing adds another, which
  ''' the next reload carries. The file loader's info is put back afterwards.
  ''' </summary>
  <Test()> Public Sub SqlLoaderReadsTheInstallationDatabaseAndReplenishesSalts()
    ' The tables are emptied first so the seeded rows are the only ones and the salt counts below
    ' (1, then 2) hold.
    Const db As String = "CALNENIX_INSTALLATION"
    For Each table In New String() {"INST_USERDATABASE", "INST_SALT", "INST_DATABASE", "INST_APPINSTANCE", "INST_APPTYPE", "INST_VERSION", "INST_ENVIRONMENT", "INST_ASSOCIATION"}
      TestEnvironment.Sql(db, "DELETE FROM " & table)
    Next
    ' The IDs tie the rows together: association 2 has default environment 20, version 200 and app
    ' type 6 belong to it, and database 2000 is named SQLDB; the asserts check 20 and SQLDB.
    TestEnvironment.Sql(db, "INSERT INTO INST_ASSOCIATION (AssociationID, AssociationName, DefaultEnvironmentID) VALUES (@p0, @p1, @p2)", 2, "Sqlassoc", 20)
    TestEnvironment.Sql(db, "INSERT INTO INST_ENVIRONMENT (EnvironmentID, AssociationID, EnvironmentName) VALUES (@p0, @p1, @p2)", 20, 2, TestEnvironment.Environment)
    TestEnvironment.Sql(db, "INSERT INTO INST_VERSION (VersionID, EnvironmentID, AssociationID, VersionName) VALUES (@p0, @p1, @p2, @p3)", 200, 20, 2, TestEnvironment.Version)
    TestEnvironment.Sql(db, "INSERT INTO INST_APPTYPE (AppTypeID, EnvironmentID, AssociationID, AppTypeName) VALUES (@p0, @p1, @p2, @p3)", 6, 20, 2, TestEnvironment.AppType)
    TestEnvironment.Sql(db, "INSERT INTO INST_APPINSTANCE (AssociationID, EnvironmentID, VersionID, AppTypeID, FullRelativeUri) VALUES (@p0, @p1, @p2, @p3, @p4)", 2, 20, 200, 6, "Sqlassoc/Dev")
    TestEnvironment.Sql(db, "INSERT INTO INST_DATABASE (DatabaseID, EnvironmentID, AssociationID, VersionID, DatabaseName, ConnectionString) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", 2000, 20, 2, 200, "SQLDB", "Data Source=127.0.0.1")

    ' Both are captured before SetUp replaces them, so the Finally can restore the file-based
    ' state that the other tests' Ask calls depend on.
    Dim fileInfo = GlobalInstallationInfoContainer.Instance.DataSet_Installation
    Dim fileLoader = GlobalInstallationInfoLoadingStrategyContainer.InstallationInfoLoader
    Try
      ' After SetUp, the global loader and the container hold the database's data, which is why
      ' the association must be Sqlassoc from here on.
      Call New InstallationInfoDatabaseLoaderSetupStrategy().SetUp()
      Dim info = Ask("Sqlassoc")
      Assert.AreEqual(20, info.DataTable_Environment(0).EnvironmentID)
      Assert.AreEqual("SQLDB", info.DataTable_Database(0).DatabaseName)
      ' The server keeps the full connection string with a Workstation ID added, while the seat's
      ' reply in the test above has none.
      StringAssert.Contains("Workstation ID=", GlobalInstallationInfoContainer.Instance.DataSet_Installation.DataTable_Database(0).ConnectionString)
      Dim salts = GlobalInstallationInfoContainer.Instance.DataSet_Installation.DataTable_Salt
      ' A single environment (20) gets exactly one salt, at least 256 long.
      Assert.AreEqual(1, salts.Count)
      Assert.AreEqual(20, salts(0).EnvironmentID)
      Assert.GreaterOrEqual(salts(0).Content.Length, 256)

      ' The replenishing and reload calls run directly with Nothing instead of waiting for their
      ' timers. The new salt appears in the container only after the reload, giving 2.
      SaltReplenishingStrategy.Instance.CreateNewAndRemoveExpired(Nothing)
      InstallationInfoDatabaseLoaderSetupStrategy.InstallationInfoAutoUpdatingService.UpdateInstallationInfoInformation(Nothing)
      Assert.AreEqual(2, GlobalInstallationInfoContainer.Instance.DataSet_Installation.DataTable_Salt.Count)
    Finally
      ' The loader is restored before the data, so any later reload uses the file loader again.
      GlobalInstallationInfoLoadingStrategyContainer.InstallationInfoLoader = fileLoader
      GlobalInstallationInfoContainer.Instance.DataSet_Installation = fileInfo
    End Try
  End Sub

  ''' <summary>
  ''' Stores the provider the consumer passes in. The test reads Provider right after ProcessAsync
  ''' returns, so a handler not yet called there fails with a NullReferenceException.
  ''' </summary>
  Private Class WaitingHandler
    Implements IResponseMessageHandler
    Public Provider As IMessageProvider
    Public Sub Process(ByVal message As IMessage, ByVal responseProvider As IMessageProvider) Implements IResponseMessageHandler.Process
      Provider = responseProvider
    End Sub
  End Class

  ''' <summary>A signed-in client grants a user access to its database: the installation info and database record it.</summary>
  <Test()> Public Sub UserAccessIsAddedToTheInstallation()
    ' Removing earlier grants makes the ADD the only row, so the single-value query at 219 reads
    ' NEWUSER's DatabaseID.
    TestEnvironment.Sql("CALNENIX_INSTALLATION", "DELETE FROM INST_USERDATABASE")
    ' The grant must land in both the in-memory UserDatabase table and INST_USERDATABASE, with
    ' DatabaseID 1000.
    Dim reply = GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New ClientInstallationInfoUpdateRequest() With {.UserId = "NEWUSER", .Operation = "ADD", .AccountExpirationDate = New Date(2030, 1, 31)})
    Assert.IsTrue(CType(reply, ClientInstallationInfoUpdateResponse).Success)
    Assert.AreEqual(1, GlobalInstallationInfoContainer.Instance.DataSet_Installation.DataTable_UserDatabase.Select("User_ID = 'NEWUSER'").Length)
    Assert.AreEqual(1000, TestEnvironment.Sql("CALNENIX_INSTALLATION", "SELECT DatabaseID FROM INST_USERDATABASE WHERE User_ID = @p0", "NEWUSER"))

    ' The consumer's asynchronous form answers through the handler with a provider of the response.
    Dim request As New ClientInstallationInfoUpdateRequest() With {.UserId = "NEWUSER", .Operation = "DELETE",
      .NetworkAccessToken = CType(reply, ClientInstallationInfoUpdateResponse).NetworkAccessToken}
    ' The DELETE carries the token from the ADD's reply. The row is gone afterwards, so the query
    ' returns Nothing.
    Dim handler As New WaitingHandler()
    Call New ClientInstallationInfoUpdateRequestConsumer().ProcessAsync(request, handler)
    Assert.IsTrue(CType(handler.Provider.GetResponseOrRaiseException(), ClientInstallationInfoUpdateResponse).Success)
    Assert.IsNull(TestEnvironment.Sql("CALNENIX_INSTALLATION", "SELECT DatabaseID FROM INST_USERDATABASE WHERE User_ID = @p0", "NEWUSER"))
  End Sub

  ''' <summary>Without the installation database setting the grant is refused with that reason and the installation info keeps no trace of it.</summary>
  <Test()> Public Sub UserAccessIsNotKeptWhenTheInstallationDatabaseIsNotConfigured()
    ' Without this setting the ADD fails with an ApplicationException naming it. The Finally
    ' writes it back with the CALNENIX_INSTALLATION connection string so later tests can reach
    ' that database.
    TestEnvironment.Settings.Values.Remove("InstallationDatabase.DatabaseConnectionString")
    Try
      Dim ex = Assert.Throws(Of ApplicationException)(Sub() GlobalMessageDeliveryStrategyContainer.MessageProcessor.ProcessSync(New ClientInstallationInfoUpdateRequest() With {.UserId = "LOSTUSER", .Operation = "ADD", .AccountExpirationDate = New Date(2030, 1, 31)}))
      StringAssert.Contains("InstallationDatabase.DatabaseConnectionString", ex.Message)
    Finally
      TestEnvironment.Settings.Values("InstallationDatabase.DatabaseConnectionString") = TestEnvironment.ConnectionString("CALNENIX_INSTALLATION")
    End Try
    ' The refused grant left no LOSTUSER row, and the seat's info still names the usual database.
    Assert.AreEqual(0, GlobalInstallationInfoContainer.Instance.DataSet_Installation.DataTable_UserDatabase.Select("User_ID = 'LOSTUSER'").Length)
    Assert.AreEqual(TestEnvironment.DatabaseName, Ask(TestEnvironment.Association).DataTable_Database(0).DatabaseName)
  End Sub
End Class
