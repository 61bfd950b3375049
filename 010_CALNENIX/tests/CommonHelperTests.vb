' Checks the shared helpers by calling each one directly with small inputs and pinning the exact
' output, including error cases. Some tests change process-wide state, such as the global
' configuration container or the current directory, or create temporary files. Those tests restore
' or remove them in Finally blocks, so later tests are unaffected. Some tests run fixtures shipped
' inside the library, and one drives the broadcast manager's background pass with recording items.
Imports CALNENIX.Common

''' <summary>The helpers of Common/ that SQL building, payments and the auto-updater rest on.</summary>
<TestFixture()> Public Class CommonHelperTests

    <Test()> Public Sub FunctionsValidateQuoteAndMask()
        Assert.IsTrue(Functions.IsZipCodeValid("12345-6789"))
        ' Nine digits without the hyphen are rejected, and a null input throws instead of
        ' returning False.
        Assert.IsFalse(Functions.IsZipCodeValid("123456789"))
        Assert.Throws(Of CALNENIX.Exceptions.CalnenixException)(Function() Functions.IsZipCodeValid(Nothing))
        Assert.AreEqual("'O''Brien'", Functions.QuoteString("O'Brien"))
        Assert.AreEqual("2024-02-09T00:00:00", Functions.InvariantDateFormat("2024", "2", "9"))
        ' Partial masking keeps only the last four digits. Full masking keeps the first six and
        ' the last four, and a ten-digit number leaves nothing to mask, so it yields an empty
        ' string.
        Assert.AreEqual("************1111", Functions.GetPartialCreditCardNo("4111111111111111"))
        Assert.AreEqual("411111******1111", Functions.GetMaskedCreditCardNo("4111111111111111"))
        Assert.AreEqual("", Functions.GetMaskedCreditCardNo("4111111111"))
    End Sub

    <Test()> Public Sub ProductQueriesGetTheSegmentationFilter()
        ' The segmentation filter goes into the first WHERE only, with the original condition kept
        ' after it. The union's second select gets no filter, which the last assertion checks on
        ' the text from "union" on.
        Dim sql As String = Utilities.CheckProductSegmentation("select * from product p where p.code='X' union select * from customer", "ORG", "UNIT")
        StringAssert.Contains("where p.Org_id='ORG' and p.Org_Unit_Id='UNIT'  and p.code='X'", sql)
        StringAssert.Contains("union select * from customer", sql)
        Assert.IsFalse(sql.Substring(sql.IndexOf("union")).Contains("Org_id"))
    End Sub

    <Test()> Public Sub QueryBuilderBuildsTheStatement()
        Dim table As New DataTable("CUSTOMER")
        table.Columns.Add("NAME", GetType(String))
        table.Columns.Add("AGE", GetType(Integer))
        Dim builder As New QueryBuilder()
        builder.AddColumn("NAME")
        builder.AddTable("CUSTOMER")
        ' Quoting follows the column type: the string value is quoted with its apostrophe doubled,
        ' and the integer value is written bare.
        builder.AddCondition(table.Columns("NAME"), "O'Hara", CALNENIX.Enumerations.QueryOperatorEnum.Equal)
        builder.AddCondition(table.Columns("AGE"), "30", CALNENIX.Enumerations.QueryOperatorEnum.GreaterThan)
        builder.AddOrderBy("NAME")
        Assert.AreEqual(" select NAME" & vbCrLf & "   from CUSTOMER" & vbCrLf & "  where NAME='O''Hara' and AGE>30" & vbCrLf & " order by NAME ASC " & vbCrLf, builder.SQL)
        ' Passing True adds where 1=2, giving a statement that returns no rows.
        StringAssert.Contains("where 1=2", builder.SQL(True))
    End Sub

    <Test()> Public Sub StoredProcedureGetsItsOwnTimeout()
        Dim previous As CALNENIX.ApplicationSettings.IConfigurationSettings = CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings
        ' Per-procedure timeouts are attributes of the SQLConnectionTimeOut item, named after the
        ' procedure. The lookup finds the name after the exec keyword in either letter case.
        TestConfig.AddConfigFolder("<Section Name='Settings'><Item Name='SQLConnectionTimeOut' Default='30' GetUserSettings='90' GetUserData='60'/></Section>")
        CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings = New CALNENIX.Configuration.ApplicationSettingsProxy.CALNENIXConfigurationSettings()
        Try
            Assert.AreEqual(90, SQLCommandTimeoutManager.GetCommandTimeout("exec GetUserSettings"))
            Assert.AreEqual(60, SQLCommandTimeoutManager.GetCommandTimeout("EXEC GetUserData"))
        Finally
            CALNENIX.ApplicationSettings.GlobalConfigurationSettingsContainer.ConfigurationSettings = previous
        End Try
    End Sub

    <Test()> Public Sub FileHashCurrencyAndAssemblyLookup()
        Dim file As String = Path.GetTempFileName()
        Try
            System.IO.File.WriteAllText(file, "abc")
            Assert.AreEqual("900150983cd24fb0d6963f7d28e17f72", New FileHash().CalculateFileHash(file))
        Finally
            System.IO.File.Delete(file)
        End Try
        ' USD rounds to two decimals (2.345 to 2.34) and JPY to none (2.5 to 2). Both results
        ' match rounding half to even.
        Assert.AreEqual(2.34D, Currency.Round(2.345D, "USD"))
        Assert.AreEqual(2D, Currency.Round(2.5D, "JPY"))
        ' The type name matches without regard to case, and a missing assembly file surfaces as
        ' FileNotFoundException.
        Assert.AreEqual(GetType(Functions), Utilities.LoadAssembly("CALNENIX.Common.dll", "calnenix.common.functions"))
        Assert.Throws(Of FileNotFoundException)(Function() Utilities.LoadAssembly("Missing.dll", "X"))
    End Sub

    <Test()> Public Sub ZipHelperBuiltInFixtureRuns()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "calnenix-zip-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim previous As String = Environment.CurrentDirectory
        ' The library's own zip fixture runs in an empty temporary folder, where it is expected to
        ' fail with an IOException. The working directory is restored before the folder is
        ' deleted.
        Environment.CurrentDirectory = folder
        Try
            Assert.Throws(Of IOException)(Sub() Call New ZipHelperTests().TestCompressFolder())
        Finally
            Environment.CurrentDirectory = previous
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' The second item is due in the same pass as the first, whose action registers another item.
    <Test()> Public Sub BroadcastPassRunsOnWhenAnItemIsRegisteredDuringIt()
        Dim second As New RecordingBroadcastItem()
        ' The first item's action registers a third item while the pass runs. The second item must
        ' still run within 500 ms of the first, so a registration made during a pass does not hold
        ' it up.
        Dim first As New RecordingBroadcastItem() With {.OnRun = Sub() CALNENIX.NotificationTracking.BroadcastItemManager.AddItem(New RecordingBroadcastItem())}
        CALNENIX.NotificationTracking.BroadcastItemManager.AddItem(first)
        CALNENIX.NotificationTracking.BroadcastItemManager.AddItem(second)
        Assert.IsTrue(second.Ran.WaitOne(5000))
        Assert.Less((second.RanAt - first.RanAt).TotalMilliseconds, 500)
    End Sub

    Private Class RecordingBroadcastItem
        Implements CALNENIX.NotificationTracking.IBroadcastItem
        Public ReadOnly Ran As New Threading.ManualResetEvent(False)
        Public RanAt As DateTime
        Public OnRun As Action
        ''' <summary>
        ''' A tracker starting at DateTime.MinValue with a one-hour interval makes the item due as
        ''' soon as it is added, which the five-second wait relies on.
        ''' </summary>
        Public ReadOnly Property NotificationTracker As CALNENIX.NotificationTracking.NotificationTracker = New CALNENIX.NotificationTracking.NotificationTracker(DateTime.MinValue) Implements CALNENIX.NotificationTracking.IBroadcastItem.NotificationTracker
        Public ReadOnly Property NotificationInterval As CALNENIX.NotificationTracking.NotificationInterval = New CALNENIX.NotificationTracking.NotificationInterval("1h") Implements CALNENIX.NotificationTracking.IBroadcastItem.NotificationInterval
        Public Sub DoAction() Implements CALNENIX.NotificationTracking.IBroadcastItem.DoAction
            RanAt = DateTime.Now
            If OnRun IsNot Nothing Then OnRun()
            ' Ran is set after OnRun, so a waiter is released only once the action, including any
            ' registration it makes, has finished.
            Ran.Set()
        End Sub
    End Class

    <Test()> Public Sub NotificationTrackingBuiltInFixturesRun()
        Call New CALNENIX.NotificationTracking.Test_NotificationInterval().TestIntervals()
        Call New CALNENIX.NotificationTracking.Test_NotificationTracker().CheckSpecificIntervals()
        Call New CALNENIX.NotificationTracking.Test_NotificationTracker().CheckPollTimeWithinInterval()
    End Sub

End Class
