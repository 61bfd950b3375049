' Maps customers from the CUSTOMER table onto typed properties. Customers.DescribeCustomer lists
' each property name with its column, key flag and type, and Customer reads and writes those same
' names through the base Getter and Setter. A standalone Customer gets a fresh schema from
' NewSchema, while a collection describes its own schema in InitializeSchema and builds the item
' for each row through CreateItem. Filling by id resets the filter to the two key properties
' before loading, and the string getters turn a missing value into an empty string.
Imports System.Runtime.Serialization
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace User.CustomerInfo

    ''' <summary>
    ''' A customer: one row of CUSTOMER, keyed by master and sub customer id. Customisations inherit it and
    ''' override the user-defined fields to check their values.
    ''' </summary>
    <Serializable()>
    Partial Public Class Customer
        Inherits BusinessObject

        Public Sub New()
            ' Builds its own schema through NewSchema, so a customer created outside a collection
            ' has the same property names and columns as one loaded into Customers.
            MyBase.New(Customers.NewSchema())
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection)
            MyBase.New(Container)
        End Sub

        ''' <summary>
        ''' Wraps an existing data row owned by Container; the properties below read and write that
        ''' row through Getter and Setter.
        ''' </summary>
        Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
            MyBase.New(Container, Row)
        End Sub

        Public Sub New(ByVal Schema As ISchema)
            MyBase.New(Schema)
        End Sub

        Public Property MasterCustomerId As String Implements ICustomer.MasterCustomerId
            Get
                ' A Nothing from Getter comes back as an empty string, so callers never need a
                ' Nothing check; the key passed to Getter and Setter must match the Name added in
                ' DescribeCustomer.
                Return If(CStr(Getter("MasterCustomerId")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("MasterCustomerId", value)
            End Set
        End Property

        Public Property SubCustomerId As Integer Implements ICustomer.SubCustomerId
            Get
                ' CInt turns Nothing into 0, so a customer without a stored sub id reads as 0.
                Return CInt(Getter("SubCustomerId"))
            End Get
            Set(ByVal value As Integer)
                Setter("SubCustomerId", value)
            End Set
        End Property

        Public Property LabelName As String Implements ICustomer.LabelName
            Get
                Return If(CStr(Getter("LabelName")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("LabelName", value)
            End Set
        End Property

        ''' <summary>
        ''' The customer's status code is ACTIVE.
        ''' </summary>
        Public Property IsCustomerActive As Boolean Implements ICustomer.IsCustomerActive
            Get
                ' The comparison ignores case, so a stored "active" reads True, while Nothing,
                ' "INACTIVE" or any other code reads False.
                Return String.Equals(CStr(Getter("CustomerStatusCode")), "ACTIVE", StringComparison.OrdinalIgnoreCase)
            End Get
            Set(ByVal value As Boolean)
                ' Writes only ACTIVE or INACTIVE, so setting False on a row that holds some third
                ' code replaces that code with INACTIVE.
                Setter("CustomerStatusCode", If(value, "ACTIVE", "INACTIVE"))
            End Set
        End Property

        Public Overridable Property UserDefinedYearPractice As String
            Get
                Return If(CStr(Getter("UserDefinedYearPractice")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("UserDefinedYearPractice", value)
            End Set
        End Property

        Public Overridable Property UserDefinedAmaNumber As String
            Get
                Return If(CStr(Getter("UserDefinedAmaNumber")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("UserDefinedAmaNumber", value)
            End Set
        End Property

        Public Overridable Property UserDefinedNpiNumber As String
            Get
                Return If(CStr(Getter("UserDefinedNpiNumber")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("UserDefinedNpiNumber", value)
            End Set
        End Property

        Public Overridable Property UserDefinedFundRaisingSuggestedAmount As Decimal
            Get
                ' CDec maps Nothing to 0, so an unset amount reads as 0 rather than failing.
                Return CDec(Getter("UserDefinedFundRaisingSuggestedAmount"))
            End Get
            Set(ByVal value As Decimal)
                Setter("UserDefinedFundRaisingSuggestedAmount", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The customers of CUSTOMER, filled by filter or by their master and sub customer id.
    ''' </summary>
    <Serializable()>
    Partial Public Class Customers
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

        Friend Shared Sub DescribeCustomer(ByVal Schema As Schema)
            ' Each Name below is the key the Customer properties pass to Getter and Setter, and
            ' each ColumnName is the CUSTOMER column it maps to; renaming only one side breaks the
            ' link between them.
            Schema.TableName = "CUSTOMER"
            Schema.Add(New StringValuePropertyInfo With {.Name = "MasterCustomerId", .ColumnName = "MASTER_CUSTOMER_ID", .IsKey = True})
            Schema.Add(New IntegerValuePropertyInfo With {.Name = "SubCustomerId", .ColumnName = "SUB_CUSTOMER_ID", .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "LabelName", .ColumnName = "LABEL_NAME"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "CustomerStatusCode", .ColumnName = "CUSTOMER_STATUS_CODE"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "UserDefinedYearPractice", .ColumnName = "USR_YEAR_PRACTICE"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "UserDefinedAmaNumber", .ColumnName = "USR_AMA_NUMBER"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "UserDefinedNpiNumber", .ColumnName = "USR_NPI_NUMBER"})
            ' No typed property-info class is used for this column, so its Decimal type is set
            ' explicitly on the base property info.
            Schema.Add(New PropertyInfoBase With {.Name = "UserDefinedFundRaisingSuggestedAmount", .ColumnName = "USR_FR_SUGGESTED_AMOUNT", .Type = GetType(Decimal)})
        End Sub

        Friend Shared Function NewSchema() As Schema
            ' A new Schema is built on every call, so standalone customers do not share one schema
            ' object.
            Dim Schema As New Schema
            DescribeCustomer(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            ' Describes the collection's own Schema with the same entries that NewSchema produces.
            DescribeCustomer(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            ' Passes the base type Customer, this collection and the row; which concrete object is
            ' built is decided by CustomisedTypes.CreateItem.
            Return Generated.CustomisedTypes.CreateItem(GetType(Customer), Me, Row)
        End Function

        Default Public Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomer Implements ICustomers.Item
            Get
                ' DirectCast throws InvalidCastException if the stored item does not implement
                ' ICustomer.
                Return DirectCast(MyBase.Item(nIndex), ICustomer)
            End Get
        End Property

        ''' <summary>
        ''' Fills the collection with the customer MasterCustomerId/SubCustomerId (none when it does not exist).
        ''' </summary>
        Public Overloads Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer) Implements ICustomers.Fill
            ' Earlier criteria are cleared first, so a filter left over from a previous Fill
            ' cannot narrow or break this key lookup.
            Filter.Reset()
            Filter.Add("MasterCustomerId", MasterCustomerId)
            Filter.Add("SubCustomerId", SubCustomerId)
            Fill()
        End Sub

    End Class

End Namespace
