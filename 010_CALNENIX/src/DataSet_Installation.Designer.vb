'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSet_Installation"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataSet_Installation
    Inherits Global.System.Data.DataSet
    
    Private tableDataTable_Environment As DataTable_EnvironmentDataTable
    
    Private tableDataTable_Association As DataTable_AssociationDataTable
    
    Private tableDataTable_Database As DataTable_DatabaseDataTable
    
    Private tableDataTable_Salt As DataTable_SaltDataTable
    
    Private tableDataTable_Version As DataTable_VersionDataTable
    
    Private tableDataTable_AppType As DataTable_AppTypeDataTable
    
    Private tableDataTable_AppInstance As DataTable_AppInstanceDataTable
    
    Private tableDataTable_UserDatabase As DataTable_UserDatabaseDataTable
    
    Private relationFK_DataTable_Organization_DataTable_InstallationInfo As Global.System.Data.DataRelation
    
    Private relationFK_DataTable_Version_DataTable_DatabaseInformation As Global.System.Data.DataRelation
    
    Private relationFK_DataTable_InstallationInfo_DataTable_Salt As Global.System.Data.DataRelation
    
    Private relationFK_DataTable_Environment_DataTable_Version As Global.System.Data.DataRelation
    
    Private relationFK_DataTable_Environment_DataTable_AppType As Global.System.Data.DataRelation
    
    Private relationFK_DataTable_Version_DataTable_AppInstance As Global.System.Data.DataRelation
    
    Private relationFK_DataTable_AppType_DataTable_AppInstance As Global.System.Data.DataRelation
    
    Private relationDataTable_Database_DataTable_UserDatabase As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("DataTable_Environment")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_EnvironmentDataTable(ds.Tables("DataTable_Environment")))
            End If
            If (Not (ds.Tables("DataTable_Association")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_AssociationDataTable(ds.Tables("DataTable_Association")))
            End If
            If (Not (ds.Tables("DataTable_Database")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_DatabaseDataTable(ds.Tables("DataTable_Database")))
            End If
            If (Not (ds.Tables("DataTable_Salt")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_SaltDataTable(ds.Tables("DataTable_Salt")))
            End If
            If (Not (ds.Tables("DataTable_Version")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_VersionDataTable(ds.Tables("DataTable_Version")))
            End If
            If (Not (ds.Tables("DataTable_AppType")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_AppTypeDataTable(ds.Tables("DataTable_AppType")))
            End If
            If (Not (ds.Tables("DataTable_AppInstance")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_AppInstanceDataTable(ds.Tables("DataTable_AppInstance")))
            End If
            If (Not (ds.Tables("DataTable_UserDatabase")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_UserDatabaseDataTable(ds.Tables("DataTable_UserDatabase")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTable_Environment() As DataTable_EnvironmentDataTable
        Get
            Return Me.tableDataTable_Environment
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTable_Association() As DataTable_AssociationDataTable
        Get
            Return Me.tableDataTable_Association
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTable_Database() As DataTable_DatabaseDataTable
        Get
            Return Me.tableDataTable_Database
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTable_Salt() As DataTable_SaltDataTable
        Get
            Return Me.tableDataTable_Salt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTable_Version() As DataTable_VersionDataTable
        Get
            Return Me.tableDataTable_Version
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTable_AppType() As DataTable_AppTypeDataTable
        Get
            Return Me.tableDataTable_AppType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTable_AppInstance() As DataTable_AppInstanceDataTable
        Get
            Return Me.tableDataTable_AppInstance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataTable_UserDatabase() As DataTable_UserDatabaseDataTable
        Get
            Return Me.tableDataTable_UserDatabase
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSet_Installation = CType(MyBase.Clone,DataSet_Installation)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("DataTable_Environment")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_EnvironmentDataTable(ds.Tables("DataTable_Environment")))
            End If
            If (Not (ds.Tables("DataTable_Association")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_AssociationDataTable(ds.Tables("DataTable_Association")))
            End If
            If (Not (ds.Tables("DataTable_Database")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_DatabaseDataTable(ds.Tables("DataTable_Database")))
            End If
            If (Not (ds.Tables("DataTable_Salt")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_SaltDataTable(ds.Tables("DataTable_Salt")))
            End If
            If (Not (ds.Tables("DataTable_Version")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_VersionDataTable(ds.Tables("DataTable_Version")))
            End If
            If (Not (ds.Tables("DataTable_AppType")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_AppTypeDataTable(ds.Tables("DataTable_AppType")))
            End If
            If (Not (ds.Tables("DataTable_AppInstance")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_AppInstanceDataTable(ds.Tables("DataTable_AppInstance")))
            End If
            If (Not (ds.Tables("DataTable_UserDatabase")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable_UserDatabaseDataTable(ds.Tables("DataTable_UserDatabase")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableDataTable_Environment = CType(MyBase.Tables("DataTable_Environment"),DataTable_EnvironmentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTable_Environment) Is Nothing) Then
                Me.tableDataTable_Environment.InitVars
            End If
        End If
        Me.tableDataTable_Association = CType(MyBase.Tables("DataTable_Association"),DataTable_AssociationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTable_Association) Is Nothing) Then
                Me.tableDataTable_Association.InitVars
            End If
        End If
        Me.tableDataTable_Database = CType(MyBase.Tables("DataTable_Database"),DataTable_DatabaseDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTable_Database) Is Nothing) Then
                Me.tableDataTable_Database.InitVars
            End If
        End If
        Me.tableDataTable_Salt = CType(MyBase.Tables("DataTable_Salt"),DataTable_SaltDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTable_Salt) Is Nothing) Then
                Me.tableDataTable_Salt.InitVars
            End If
        End If
        Me.tableDataTable_Version = CType(MyBase.Tables("DataTable_Version"),DataTable_VersionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTable_Version) Is Nothing) Then
                Me.tableDataTable_Version.InitVars
            End If
        End If
        Me.tableDataTable_AppType = CType(MyBase.Tables("DataTable_AppType"),DataTable_AppTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTable_AppType) Is Nothing) Then
                Me.tableDataTable_AppType.InitVars
            End If
        End If
        Me.tableDataTable_AppInstance = CType(MyBase.Tables("DataTable_AppInstance"),DataTable_AppInstanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTable_AppInstance) Is Nothing) Then
                Me.tableDataTable_AppInstance.InitVars
            End If
        End If
        Me.tableDataTable_UserDatabase = CType(MyBase.Tables("DataTable_UserDatabase"),DataTable_UserDatabaseDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataTable_UserDatabase) Is Nothing) Then
                Me.tableDataTable_UserDatabase.InitVars
            End If
        End If
        Me.relationFK_DataTable_Organization_DataTable_InstallationInfo = Me.Relations("FK_DataTable_Organization_DataTable_InstallationInfo")
        Me.relationFK_DataTable_Version_DataTable_DatabaseInformation = Me.Relations("FK_DataTable_Version_DataTable_DatabaseInformation")
        Me.relationFK_DataTable_InstallationInfo_DataTable_Salt = Me.Relations("FK_DataTable_InstallationInfo_DataTable_Salt")
        Me.relationFK_DataTable_Environment_DataTable_Version = Me.Relations("FK_DataTable_Environment_DataTable_Version")
        Me.relationFK_DataTable_Environment_DataTable_AppType = Me.Relations("FK_DataTable_Environment_DataTable_AppType")
        Me.relationFK_DataTable_Version_DataTable_AppInstance = Me.Relations("FK_DataTable_Version_DataTable_AppInstance")
        Me.relationFK_DataTable_AppType_DataTable_AppInstance = Me.Relations("FK_DataTable_AppType_DataTable_AppInstance")
        Me.relationDataTable_Database_DataTable_UserDatabase = Me.Relations("DataTable_Database_DataTable_UserDatabase")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSet_Installation"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSet_Installation.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDataTable_Environment = New DataTable_EnvironmentDataTable()
        MyBase.Tables.Add(Me.tableDataTable_Environment)
        Me.tableDataTable_Association = New DataTable_AssociationDataTable()
        MyBase.Tables.Add(Me.tableDataTable_Association)
        Me.tableDataTable_Database = New DataTable_DatabaseDataTable()
        MyBase.Tables.Add(Me.tableDataTable_Database)
        Me.tableDataTable_Salt = New DataTable_SaltDataTable()
        MyBase.Tables.Add(Me.tableDataTable_Salt)
        Me.tableDataTable_Version = New DataTable_VersionDataTable()
        MyBase.Tables.Add(Me.tableDataTable_Version)
        Me.tableDataTable_AppType = New DataTable_AppTypeDataTable()
        MyBase.Tables.Add(Me.tableDataTable_AppType)
        Me.tableDataTable_AppInstance = New DataTable_AppInstanceDataTable()
        MyBase.Tables.Add(Me.tableDataTable_AppInstance)
        Me.tableDataTable_UserDatabase = New DataTable_UserDatabaseDataTable()
        MyBase.Tables.Add(Me.tableDataTable_UserDatabase)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DataTable_Organization_DataTable_InstallationInfo", New Global.System.Data.DataColumn() {Me.tableDataTable_Association.AssociationIdColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_Environment.AssociationIDColumn})
        Me.tableDataTable_Environment.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DataTable_Version_DataTable_DatabaseInformation", New Global.System.Data.DataColumn() {Me.tableDataTable_Version.VersionIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_Database.VersionIDColumn})
        Me.tableDataTable_Database.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DataTable_InstallationInfo_DataTable_Salt", New Global.System.Data.DataColumn() {Me.tableDataTable_Environment.EnvironmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_Salt.EnvironmentIDColumn})
        Me.tableDataTable_Salt.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DataTable_Environment_DataTable_Version", New Global.System.Data.DataColumn() {Me.tableDataTable_Environment.EnvironmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_Version.EnvironmentIDColumn})
        Me.tableDataTable_Version.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DataTable_Environment_DataTable_AppType", New Global.System.Data.DataColumn() {Me.tableDataTable_Environment.EnvironmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_AppType.EnvironmentIDColumn})
        Me.tableDataTable_AppType.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DataTable_Version_DataTable_AppInstance", New Global.System.Data.DataColumn() {Me.tableDataTable_Version.VersionIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_AppInstance.VersionIDColumn})
        Me.tableDataTable_AppInstance.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DataTable_AppType_DataTable_AppInstance", New Global.System.Data.DataColumn() {Me.tableDataTable_AppType.AppTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_AppInstance.AppTypeIDColumn})
        Me.tableDataTable_AppInstance.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("DataTable_Database_DataTable_UserDatabase", New Global.System.Data.DataColumn() {Me.tableDataTable_Database.DatabaseIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_UserDatabase.DatabaseIDColumn})
        Me.tableDataTable_UserDatabase.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_DataTable_Organization_DataTable_InstallationInfo = New Global.System.Data.DataRelation("FK_DataTable_Organization_DataTable_InstallationInfo", New Global.System.Data.DataColumn() {Me.tableDataTable_Association.AssociationIdColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_Environment.AssociationIDColumn}, false)
        Me.Relations.Add(Me.relationFK_DataTable_Organization_DataTable_InstallationInfo)
        Me.relationFK_DataTable_Version_DataTable_DatabaseInformation = New Global.System.Data.DataRelation("FK_DataTable_Version_DataTable_DatabaseInformation", New Global.System.Data.DataColumn() {Me.tableDataTable_Version.VersionIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_Database.VersionIDColumn}, false)
        Me.Relations.Add(Me.relationFK_DataTable_Version_DataTable_DatabaseInformation)
        Me.relationFK_DataTable_InstallationInfo_DataTable_Salt = New Global.System.Data.DataRelation("FK_DataTable_InstallationInfo_DataTable_Salt", New Global.System.Data.DataColumn() {Me.tableDataTable_Environment.EnvironmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_Salt.EnvironmentIDColumn}, false)
        Me.Relations.Add(Me.relationFK_DataTable_InstallationInfo_DataTable_Salt)
        Me.relationFK_DataTable_Environment_DataTable_Version = New Global.System.Data.DataRelation("FK_DataTable_Environment_DataTable_Version", New Global.System.Data.DataColumn() {Me.tableDataTable_Environment.EnvironmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_Version.EnvironmentIDColumn}, false)
        Me.Relations.Add(Me.relationFK_DataTable_Environment_DataTable_Version)
        Me.relationFK_DataTable_Environment_DataTable_AppType = New Global.System.Data.DataRelation("FK_DataTable_Environment_DataTable_AppType", New Global.System.Data.DataColumn() {Me.tableDataTable_Environment.EnvironmentIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_AppType.EnvironmentIDColumn}, false)
        Me.Relations.Add(Me.relationFK_DataTable_Environment_DataTable_AppType)
        Me.relationFK_DataTable_Version_DataTable_AppInstance = New Global.System.Data.DataRelation("FK_DataTable_Version_DataTable_AppInstance", New Global.System.Data.DataColumn() {Me.tableDataTable_Version.VersionIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_AppInstance.VersionIDColumn}, false)
        Me.Relations.Add(Me.relationFK_DataTable_Version_DataTable_AppInstance)
        Me.relationFK_DataTable_AppType_DataTable_AppInstance = New Global.System.Data.DataRelation("FK_DataTable_AppType_DataTable_AppInstance", New Global.System.Data.DataColumn() {Me.tableDataTable_AppType.AppTypeIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_AppInstance.AppTypeIDColumn}, false)
        Me.Relations.Add(Me.relationFK_DataTable_AppType_DataTable_AppInstance)
        Me.relationDataTable_Database_DataTable_UserDatabase = New Global.System.Data.DataRelation("DataTable_Database_DataTable_UserDatabase", New Global.System.Data.DataColumn() {Me.tableDataTable_Database.DatabaseIDColumn}, New Global.System.Data.DataColumn() {Me.tableDataTable_UserDatabase.DatabaseIDColumn}, false)
        Me.Relations.Add(Me.relationDataTable_Database_DataTable_UserDatabase)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeDataTable_Environment() As Boolean
        Return false
    End Function
    
End Class
