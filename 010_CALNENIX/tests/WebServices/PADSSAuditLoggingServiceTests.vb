' Checks that PADSSAuditLoggingService sends audit events to the SOAP service whose received
' events are kept in SoapStandIn.Server.AuditLog. It also checks that SQLParser and
' PADSSConfigurationManager decide when logging applies. Sending is asynchronous, so each logging
' test posts an event and then polls the recorded list through LoggedEvent, matching on
' EventIdentifierCode. The last test swaps the global configuration settings for a fixed XML
' section and restores them in Finally.
Imports System.Xml
Imports CALNENIX.ApplicationSettings
Imports CALNENIX.PADSSAuditLogging
Imports CALNENIX.Security.Network

''' <summary>
''' PADSS audit logging: events logged by PADSSAuditLoggingService reach the stand-in named by the
''' PADSSAuditLogging section of App.config.
''' </summary>
<TestFixture()>
Public Class PADSSAuditLoggingServiceTests

    ''' <summary>Waits for the asynchronous send to reach the stand-in.</summary>
    Private Shared Function LoggedEvent(ByVal identifier As String) As SoapServices.SoapArgs
        ' Polls up to 100 times at 100 ms intervals, so an event that never arrives yields Nothing
        ' after about ten seconds.
        For i As Integer = 1 To 100
            ' The list is locked while it is searched because the asynchronous send adds to it
            ' from another thread.
            SyncLock SoapStandIn.Server.AuditLog.Events
                Dim found = SoapStandIn.Server.AuditLog.Events.FirstOrDefault(Function(e) e("EventIdentifierCode") = identifier)
                If found IsNot Nothing Then Return found
            End SyncLock
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    Private Shared Function Seat(ByVal login As String) As SeatInformation
        Return New SeatInformation With {.Login = login, .ClientIPAddress = "10.1.2.3", .DatabaseName = "CALNENIX_DB"}
    End Function

    <Test()>
    Public Sub SuccessfulLoginIsLogged()
        PADSSAuditLoggingService.LogAuthenticationSuccessfulEvent(Seat("auditor1"))

        ' For a login event the identifier code is the login name, so auditor1 is the search key.
        Dim logged = LoggedEvent("auditor1")
        Assert.IsNotNull(logged)
        Assert.AreEqual("EnterpriseUserAuthenticationSuccessful", logged("EventTypeCode"))
        Assert.AreEqual("auditor1", logged("UserID"))
        Assert.AreEqual("10.1.2.3", logged("WorkstationDetails"))
        Assert.AreEqual("CALNENIX_DB", logged("DatabaseName"))
    End Sub

    <Test()>
    Public Sub InsertIntoAConfiguredTableIsLoggedWithItsStatement()
        Dim sql As String = "INSERT INTO CUSTOMER (MASTER_CUSTOMER_ID) VALUES ('000500')"
        PADSSAuditLoggingService.LogSQLEvent(Seat("auditor2"), sql)

        ' For a SQL statement the identifier code is the table named in the statement, CUSTOMER
        ' here, not the login.
        Dim logged = LoggedEvent("CUSTOMER")
        Assert.IsNotNull(logged)
        Assert.AreEqual("SQLDML", logged("EventTypeCode"))
        Assert.AreEqual(sql, logged("EventDetails"))
    End Sub

    <Test()>
    Public Sub SchemaQualifiedStatementsAreAuditedUnderTheirTableOrProcedure()
        For Each sql As String In New String() {"INSERT INTO [dbo].[CUSTOMER] (MASTER_CUSTOMER_ID) VALUES ('000500')",
                                                "UPDATE CALNENIX.dbo.CUSTOMER SET LABEL_NAME = 'Doe'",
                                                "DELETE FROM dbo.CUSTOMER WHERE MASTER_CUSTOMER_ID = '000500'",
                                                "EXECUTE dbo.CUS_SAVE @MasterCustomerId = '000500'"}
            ' Parsed directly, with nothing sent: brackets and schema or database prefixes must be
            ' stripped so the code starts with the object name, CUSTOMER or CUS_SAVE.
            Dim parsed As New SQLParser(sql)
            Assert.IsTrue(parsed.IsLoggingEnabled, sql)
            StringAssert.StartsWith("CUS", parsed.EventIdentifierCode, sql)
        Next
    End Sub

    <Test()>
    Public Sub SectionWithoutWebServiceUriTurnsLoggingOff()
        Dim saved As IConfigurationSettings = GlobalConfigurationSettingsContainer.ConfigurationSettings
        Dim settings As New XmlDocument
        ' Enabled is true, but with no web service URI given logging must still count as off.
        settings.LoadXml("<MilerelSettings><PADSSAuditLogging Enabled=""true"" /></MilerelSettings>")
        GlobalConfigurationSettingsContainer.ConfigurationSettings = New FixedSettings(settings.DocumentElement)
        Try
            Assert.IsFalse(New PADSSConfigurationManager().IsLoggingEnabled)
        Finally
            GlobalConfigurationSettingsContainer.ConfigurationSettings = saved
        End Try
    End Sub

End Class
