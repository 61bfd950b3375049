' Checks the typed installation DataSet by loading one row per table from a fixed XML document and
' walking the generated relations. It then copies the set through BinaryFormatter and changes rows
' in the copy. The rows link through shared IDs: association 1, environment 10, version 20,
' database 100 and app type 30. Each parent-child navigation therefore finds exactly one row. Load
' goes through a temporary file because ReadXml is called with a path.
Imports CALNENIX

''' <summary>The installation database the server reads salts and connection strings from.</summary>
<TestFixture()> Public Class InstallationDataSetTests

    ''' <summary>
    ''' Every element sits in the DataSet's namespace, and each ID points at the single parent row
    ''' defined here. AppInstance has no ClientConfig element, which the null checks below rely on.
    ''' Salt Content is base64 text that ReadXml turns into the byte array asserted below.
    ''' </summary>
    Private Const InstallationXml As String =
        "<DataSet_Installation xmlns='http://tempuri.org/DataSet_Installation.xsd'>" &
        "<DataTable_Association><AssociationID>1</AssociationID><AssociationName>Assoc</AssociationName><DefaultEnvironmentID>10</DefaultEnvironmentID></DataTable_Association>" &
        "<DataTable_Environment><AssociationID>1</AssociationID><EnvironmentName>Prod</EnvironmentName><EnvironmentID>10</EnvironmentID></DataTable_Environment>" &
        "<DataTable_Database><DatabaseID>100</DatabaseID><EnvironmentID>10</EnvironmentID><ConnectionString>Server=127.0.0.1;Database=assoc</ConnectionString><DatabaseName>assoc</DatabaseName><AssociationID>1</AssociationID><VersionID>20</VersionID></DataTable_Database>" &
        "<DataTable_Salt><SaltID>5</SaltID><Content>AQID</Content><EnvironmentID>10</EnvironmentID><AssociationID>1</AssociationID></DataTable_Salt>" &
        "<DataTable_Version><VersionID>20</VersionID><EnvironmentID>10</EnvironmentID><AssociationID>1</AssociationID><VersionName>7.0</VersionName></DataTable_Version>" &
        "<DataTable_AppType><AppTypeID>30</AppTypeID><EnvironmentID>10</EnvironmentID><AssociationID>1</AssociationID><AppTypeName>Client</AppTypeName><DefaultVersionID>20</DefaultVersionID></DataTable_AppType>" &
        "<DataTable_AppInstance><AssociationID>1</AssociationID><EnvironmentID>10</EnvironmentID><VersionID>20</VersionID><AppTypeID>30</AppTypeID><ServerConfig>server.config</ServerConfig><FullRelativeUri>Assoc/Prod/7.0/Client</FullRelativeUri></DataTable_AppInstance>" &
        "<DataTable_UserDatabase><AssociationID>1</AssociationID><EnvironmentID>10</EnvironmentID><VersionID>20</VersionID><DatabaseID>100</DatabaseID><User_ID>ADMIN</User_ID></DataTable_UserDatabase>" &
        "</DataSet_Installation>"

    Private Shared Function Load() As DataSet_Installation
        Dim file As String = Path.Combine(Path.GetTempPath(), "installation-" & Guid.NewGuid().ToString("N") & ".xml")
        System.IO.File.WriteAllText(file, InstallationXml)
        Try
            Dim ds As New DataSet_Installation()
            ds.ReadXml(file)
            Return ds
        Finally
            System.IO.File.Delete(file)
        End Try
    End Function

    <Test()> Public Sub ReadXmlFillsEveryTableAndTheRelationsNavigate()
        Dim ds As DataSet_Installation = Load()
        ' Every table the DataSet defines must hold exactly one row, so a table added to the
        ' schema needs a row in InstallationXml. The table name is the failure message.
        For Each table As DataTable In ds.Tables
            Assert.AreEqual(1, table.Rows.Count, table.TableName)
        Next
        Dim environment As DataSet_Installation.DataTable_EnvironmentRow = ds.DataTable_Environment(0)
        Assert.AreEqual("Assoc", environment.DataTable_AssociationRow.AssociationName)
        CollectionAssert.AreEqual(New Byte() {1, 2, 3}, environment.GetDataTable_SaltRows()(0).Content)
        Dim version As DataSet_Installation.DataTable_VersionRow = environment.GetDataTable_VersionRows()(0)
        ' The version-to-database accessor is named after DatabaseInformation but returns rows of
        ' DataTable_Database.
        Dim database As DataSet_Installation.DataTable_DatabaseRow = version.GetDataTable_DatabaseInformationRows()(0)
        Assert.AreEqual("Server=127.0.0.1;Database=assoc", database.ConnectionString)
        Assert.AreEqual("ADMIN", database.GetDataTable_UserDatabaseRows()(0).User_ID)
        ' AreSame shows the parent accessor yields the very row object held in the table.
        Assert.AreSame(database, database.GetDataTable_UserDatabaseRows()(0).DataTable_DatabaseRow)
        Dim instance As DataSet_Installation.DataTable_AppInstanceRow = environment.GetDataTable_AppTypeRows()(0).GetDataTable_AppInstanceRows()(0)
        Assert.AreEqual("Assoc/Prod/7.0/Client", instance.FullRelativeUri)
        Assert.AreEqual("server.config", instance.ServerConfig)
        Assert.AreSame(version, instance.DataTable_VersionRow)
        ' ClientConfig is DBNull because it was absent from the XML. IsClientConfigNull reports
        ' it, and the typed property throws StrongTypingException instead of returning Nothing.
        Assert.IsTrue(instance.IsClientConfigNull())
        Assert.Throws(Of StrongTypingException)(Function() instance.ClientConfig)
    End Sub

    <Test()> Public Sub DataSetSurvivesBinaryFormatterAndRowEventsFire()
        ' The relations have to survive serialization for the parent lookup on the copy to find
        ' the association.
        Dim copy As DataSet_Installation = CType(MessageTests.RoundTrip(Load()), DataSet_Installation)
        Assert.AreEqual("Prod", copy.DataTable_Environment(0).EnvironmentName)
        Assert.AreEqual("Assoc", copy.DataTable_Environment(0).DataTable_AssociationRow.AssociationName)
        Dim changed As String = Nothing
        ' The typed RowChanged event fires during the property assignment, so changed is set
        ' before the next assertion reads it.
        AddHandler copy.DataTable_Environment.DataTable_EnvironmentRowChanged, Sub(sender, e) changed = e.Row.EnvironmentName
        copy.DataTable_Environment(0).EnvironmentName = "Test"
        Assert.AreEqual("Test", changed)
        ' The parent row supplies AssociationID 1 to the new row. A second row with the same 11
        ' breaks a unique constraint and throws ConstraintException.
        Dim added = copy.DataTable_Environment.AddDataTable_EnvironmentRow(copy.DataTable_Association(0), "Stage", 11, Nothing)
        Assert.AreEqual(1, added.AssociationID)
        Assert.Throws(Of ConstraintException)(Sub() copy.DataTable_Environment.AddDataTable_EnvironmentRow(copy.DataTable_Association(0), "Dup", 11, Nothing))
    End Sub

End Class
