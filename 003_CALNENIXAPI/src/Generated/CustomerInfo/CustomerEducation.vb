' Maps one row of CUSTOMER_EDUCATION onto typed properties and supplies the collection that lists
' such rows. CustomerEducations.DescribeEducation holds the one description of the table.
' NewSchema uses it for a standalone CustomerEducation, InitializeSchema uses it for a filled
' collection, and CreateItem turns each DataRow into an item. Every property reads and writes
' through Getter and Setter under a name that must match a Name in that schema. The Customer
' property looks up the owning customer again through the Customers collection each time it is
' read.
Imports System.Runtime.Serialization
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.Enumerations

Namespace Generated.CustomerInfo

    ''' <summary>
    ''' A degree or program of a customer at an institution (itself a customer): one row of CUSTOMER_EDUCATION.
    ''' </summary>
    <Serializable()>
    Public Class CustomerEducation
        Inherits BusinessObject

        Public Sub New()
            ' A standalone object gets its own fresh schema, built by the same routine the
            ' collection uses, so both carry the same columns and keys.
            MyBase.New(CustomerEducations.NewSchema())
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection)
            MyBase.New(Container)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
            MyBase.New(Container, Row)
        End Sub

        Public Sub New(ByVal Schema As ISchema)
            MyBase.New(Schema)
        End Sub

        Public Property MasterCustomerId As String
            Get
                ' CStr passes Nothing through and If replaces it with String.Empty, so an unset
                ' value reads as an empty string rather than Nothing.
                Return If(CStr(Getter("MasterCustomerId")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("MasterCustomerId", value)
            End Set
        End Property

        Public Property SubCustomerId As Integer
            Get
                ' CInt turns Nothing into 0, so an unset id reads as 0.
                Return CInt(Getter("SubCustomerId"))
            End Get
            Set(ByVal value As Integer)
                Setter("SubCustomerId", value)
            End Set
        End Property

        ''' <summary>
        ''' The customer whose education this is, or Nothing when no customer has its master and sub customer id.
        ''' </summary>
        Public ReadOnly Property Customer As ICustomer
            Get
                ' Each read repeats this lookup: it asks for the Customers collection and fills it
                ' with this record's master and sub customer ids.
                Dim Customers As ICustomers = DirectCast(GetCollection(NamespaceEnum.CustomerInfo, "Customers"), ICustomers)
                Customers.Fill(MasterCustomerId, SubCustomerId)
                ' An empty result gives Nothing; with one or more matches only the first item is
                ' returned.
                If Customers.Count = 0 Then Return Nothing
                Return Customers.Item(0)
            End Get
        End Property

        ''' <summary>
        ''' The master customer id of the institution.
        ''' </summary>
        Public Overridable Property Institution As String
            Get
                Return If(CStr(Getter("Institution")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("Institution", value)
            End Set
        End Property

        Public Property InstitutionName As String
            Get
                Return If(CStr(Getter("InstitutionName")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("InstitutionName", value)
            End Set
        End Property

        Public Property ProgDegreeCodeString As String
            Get
                Return If(CStr(Getter("ProgDegreeCodeString")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("ProgDegreeCodeString", value)
            End Set
        End Property

        ''' <summary>
        ''' The degree code (application code CUS/PROG_DEGREE); its Code is ProgDegreeCodeString.
        ''' </summary>
        Public ReadOnly Property ProgDegreeCode As ICode
            Get
                ' Each read builds a new PropertyCode over two lambdas that get and set
                ' ProgDegreeCodeString on this object, so the code value is held only in that
                ' column.
                Return New PropertyCode(Function() ProgDegreeCodeString, Sub(v) ProgDegreeCodeString = v)
            End Get
        End Property

        Public Property ProgTypeCodeString As String
            Get
                Return If(CStr(Getter("ProgTypeCodeString")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("ProgTypeCodeString", value)
            End Set
        End Property

        Public Property BeginDate As Date
            Get
                ' CDate turns Nothing into Date.MinValue, so an unset begin or end date reads as
                ' that value.
                Return CDate(Getter("BeginDate"))
            End Get
            Set(ByVal value As Date)
                Setter("BeginDate", value)
            End Set
        End Property

        Public Property EndDate As Date
            Get
                Return CDate(Getter("EndDate"))
            End Get
            Set(ByVal value As Date)
                Setter("EndDate", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The education records of CUSTOMER_EDUCATION.
    ''' </summary>
    <Serializable()>
    Public Class CustomerEducations
        Inherits BusinessObjectCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(ByVal OrgId As String, ByVal OrgUnitId As String)
            MyBase.New(OrgId, OrgUnitId)
        End Sub

        Public Sub New(ByVal Name As String, ByVal ParentObject As IBusinessObject)
            MyBase.New(Name, ParentObject)
        End Sub

        ''' <summary>
        ''' Sets the table name and then each property's name, column and key flag. The names here
        ''' are the strings the properties pass to Getter and Setter, so renaming only one side
        ''' breaks that property.
        ''' </summary>
        Private Shared Sub DescribeEducation(ByVal Schema As Schema)
            Schema.TableName = "CUSTOMER_EDUCATION"
            ' The key has three columns: MASTER_CUSTOMER_ID, SUB_CUSTOMER_ID and INSTITUTION. For
            ' ids ('000001', 0), two different institutions therefore make two separate rows.
            Schema.Add(New StringValuePropertyInfo With {.Name = "MasterCustomerId", .ColumnName = "MASTER_CUSTOMER_ID", .IsKey = True})
            Schema.Add(New IntegerValuePropertyInfo With {.Name = "SubCustomerId", .ColumnName = "SUB_CUSTOMER_ID", .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "Institution", .ColumnName = "INSTITUTION", .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "InstitutionName", .ColumnName = "INSTITUTION_NAME"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "ProgDegreeCodeString", .ColumnName = "PROG_DEGREE_CODE"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "ProgTypeCodeString", .ColumnName = "PROG_TYPE_CODE"})
            Schema.Add(New DateValuePropertyInfo With {.Name = "BeginDate", .ColumnName = "BEGIN_DATE"})
            Schema.Add(New DateValuePropertyInfo With {.Name = "EndDate", .ColumnName = "END_DATE"})
        End Sub

        ''' <summary>
        ''' Returns a new Schema on each call, so standalone objects do not share one schema
        ''' instance.
        ''' </summary>
        Friend Shared Function NewSchema() As Schema
            Dim Schema As New Schema
            DescribeEducation(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            ' Fills the collection's own Schema with the same description that NewSchema produces.
            DescribeEducation(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            ' Items are created through CustomisedTypes with CustomerEducation as the requested
            ' type, this collection as container and the row as data, not by calling New directly.
            Return CustomisedTypes.CreateItem(GetType(CustomerEducation), Me, Row)
        End Function

    End Class

End Namespace
