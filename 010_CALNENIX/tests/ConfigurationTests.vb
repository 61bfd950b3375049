' Each test adds a config folder through TestConfig and reads back through Settings, the
' configuration Manager or the settings adapter. Together they show how layered folders, section
' names and object types resolve. A later folder's item replaces the earlier item whole. Screen
' definitions come back rewritten rather than as written, and saved forms lose their empty
' elements.
Imports CALNENIX.Configuration

''' <summary>Config.xml settings and form definitions read through the layered Configuration.Manager.</summary>
<TestFixture()> Public Class ConfigurationTests

    <Test()> Public Sub ItemReadsAreConvertedToTheAskedTypeFromTheSetSection()
        TestConfig.AddConfigFolder("<Section Name='Custom'><Item Name='Diagnostics' Level='4'/></Section>")
        ' The section can be named in each call, or set once on Settings.Instance for the two-part
        ' lookup. It is cleared in Finally so other tests read the default section.
        Assert.AreEqual(4, Settings.GetValue("Custom", "Diagnostics", "Level", CALNENIX.Enumerations.Configuration.SettingsPropertyTypeEnum.Integer))
        Settings.Instance.SettingsSectionName = "Custom"
        Try
            Assert.AreEqual(4, Settings.GetValue("Diagnostics", "Level", CALNENIX.Enumerations.Configuration.SettingsPropertyTypeEnum.Integer))
        Finally
            Settings.Instance.SettingsSectionName = Nothing
        End Try
    End Sub

    <Test()> Public Sub LaterSourceWinsAndSectionsAreRead()
        TestConfig.AddConfigFolder("<Section Name='Settings'><Item Name='Diagnostics' TrapMissingWhereClause='false' Level='3'/></Section>")
        ' A dotted item and attribute path reads from the default Settings section.
        Assert.AreEqual(3, Settings.GetValue("Diagnostics.Level", CALNENIX.Enumerations.Configuration.SettingsPropertyTypeEnum.Integer))
        TestConfig.AddConfigFolder("<Section Name='Settings'><Item Name='Diagnostics' TrapMissingWhereClause='true'/></Section>" &
                                   "<Section Name='Mail'><Item Name='Smtp' Host='127.0.0.1' Port='8025'/></Section>")
        Assert.AreEqual(True, Settings.GetValue("Diagnostics.TrapMissingWhereClause", CALNENIX.Enumerations.Configuration.SettingsPropertyTypeEnum.Boolean))
        ' Level was set only in the earlier folder, yet it reads as empty: the later Diagnostics
        ' item replaces the earlier one instead of merging attributes.
        Assert.AreEqual("", Settings.GetValue("Diagnostics", "Level"))
        ' Three dotted parts name the section, item and attribute.
        Assert.AreEqual("8025", Settings.GetValue("Mail.Smtp.Port"))
        Assert.AreEqual("127.0.0.1", Settings.GetSection("Mail").SelectSingleNode("Item[@Name='Smtp']/@Host").Value)
        Dim adapter As New CALNENIX.Configuration.ApplicationSettingsProxy.CALNENIXConfigurationSettings()
        ' The adapter returns the raw text, where the typed read gave a Boolean.
        Assert.AreEqual("true", adapter.GetValue("Diagnostics.TrapMissingWhereClause"))
    End Sub

    <Test()> Public Sub ScreenIsLoadedWithBindingsNamesAndTasks()
        Dim folder As String = TestConfig.AddConfigFolder(Nothing)
        File.WriteAllText(Path.Combine(folder, "CustomerScreen.xml"),
            "<Form Name='CustomerScreen'><Controls><Panel Context='Customer'><Controls><TextBox BindTo='LastName'/><CheckBox Name='Active' BindTo='IsActive'/></Controls></Panel></Controls></Form>")
        File.WriteAllText(Path.Combine(folder, "CustomerScreen.tasks"),
            "<TaskBars><Taskbar ControlName='TextBox1'><Task Name='Lookup'/></Taskbar></TaskBars>")
        ' The form loads from the folder, not from an assembly, and comes back rewritten. It gets
        ' a FormLayer of Base and a generated name for the unnamed TextBox. Its Bindings are built
        ' from the panel's Context and each BindTo, and the .tasks taskbar is merged onto the
        ' control it names.
        Dim screen As ScreenObject = Manager.Instance.GetScreen("CustomerScreen", False)
        Dim form As Xml.XmlElement = screen.ScreenDefinition
        Assert.IsFalse(screen.IsLoadedFromAssembly)
        Assert.AreEqual("Base", form.GetAttribute("FormLayer"))
        Dim textBox As Xml.XmlElement = form.SelectSingleNode("//TextBox[@Name='TextBox1']")
        Assert.AreEqual("Customer.LastName", textBox.SelectSingleNode("Bindings/Binding[@ControlProperty='Text']/@ObjectProperty").Value)
        Assert.IsNotNull(textBox.SelectSingleNode("Taskbar/Task[@Name='Lookup']"))
        Assert.IsNotNull(form.SelectSingleNode("//CheckBox[@Name='Active']/Bindings/Binding[@ControlProperty='Checked' and @ObjectProperty='Customer.IsActive']"))
    End Sub

    <Test()> Public Sub ToolsAreLoadedThroughTheStylesheetsAndFormsSavedWithoutEmptyElements()
        Dim folder As String = TestConfig.AddConfigFolder(Nothing)
        File.WriteAllText(Path.Combine(folder, "Tools.xml"), "<Tools><Tool Name='Search' Assembly='Search.dll'/></Tools>")
        Dim tools As Xml.XmlElement = Manager.Instance.GetObject("Tools", CALNENIX.Enumerations.Configuration.ConfigurationObjectType.Tools, True)
        Assert.AreEqual("Search.dll", tools.SelectSingleNode("/Tools/Tool[@Name='Search']/@Assembly").Value)

        Dim form As New Xml.XmlDocument()
        form.LoadXml("<Form Name='Saved'><Controls><TextBox Name='T1'/><Bindings/></Controls><Empty/></Form>")
        ' PutObject writes Saved.xml into the folder, dropping empty elements such as the empty
        ' Bindings and Empty.
        Manager.Instance.PutObject("Saved", CALNENIX.Enumerations.Configuration.ConfigurationObjectType.Form, form.DocumentElement)
        Dim saved As New Xml.XmlDocument()
        saved.Load(Path.Combine(folder, "Saved.xml"))
        Assert.IsNotNull(saved.SelectSingleNode("/Form/Controls/TextBox[@Name='T1']"))
        Assert.IsNull(saved.SelectSingleNode("//Bindings|//Empty"))
    End Sub

End Class
