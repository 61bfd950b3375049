' Maps one row of CUSTOMER_DEMOGRAPHIC, keyed by the two customer ids and a demographic code, and
' supplies the collection that lists such rows. CustomerDemographics.DescribeDemographic builds
' the one schema used in two places: NewSchema uses it for a standalone object, and
' InitializeSchema uses it for the collection. CreateItem turns each DataRow into an item.
' Property names passed to Getter and Setter must match the Names in that schema. The date
' property infos and CustomisedTypes are taken from the Generated namespace.
Imports System.Runtime.Serialization
Imports CALNENIX.API.Core

Namespace User.CustomerInfo

    ''' <summary>
    ''' The demographic record of a customer: one row of CUSTOMER_DEMOGRAPHIC with its user-defined dates.
    ''' </summary>
    <Serializable()>
    Public Class CustomerDemographic
        Inherits BusinessObject

        Public Sub New()
            ' Creates the object with a fresh schema from the same routine the collection uses, so
            ' both have the same columns and keys.
            MyBase.New(CustomerDemographics.NewSchema())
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
                ' An unset value reads as String.Empty, because If replaces the Nothing that CStr
                ' passes through.
                Return If(CStr(Getter("MasterCustomerId")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("MasterCustomerId", value)
            End Set
        End Property

        Public Property SubCustomerId As Integer
            Get
                ' CInt turns Nothing into 0.
                Return CInt(Getter("SubCustomerId"))
            End Get
            Set(ByVal value As Integer)
                Setter("SubCustomerId", value)
            End Set
        End Property

        Public Property DemographicCode As String
            Get
                Return If(CStr(Getter("DemographicCode")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("DemographicCode", value)
            End Set
        End Property

        Public Property UserD1 As Date
            Get
                ' CDate turns Nothing into Date.MinValue, and callers see that value for an unset
                ' user date.
                Return CDate(Getter("UserD1"))
            End Get
            Set(ByVal value As Date)
                Setter("UserD1", value)
            End Set
        End Property

        Public Property UserD2 As Date
            Get
                Return CDate(Getter("UserD2"))
            End Get
            Set(ByVal value As Date)
                Setter("UserD2", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The demographic records of CUSTOMER_DEMOGRAPHIC.
    ''' </summary>
    <Serializable()>
    Public Class CustomerDemographics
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
        ''' Sets the table name and five properties, three of them key columns, so one customer can
        ''' hold one row per demographic code.
        ''' </summary>
        Private Shared Sub DescribeDemographic(ByVal Schema As Schema)
            Schema.TableName = "CUSTOMER_DEMOGRAPHIC"
            Schema.Add(New StringValuePropertyInfo With {.Name = "MasterCustomerId", .ColumnName = "MASTER_CUSTOMER_ID", .IsKey = True})
            Schema.Add(New IntegerValuePropertyInfo With {.Name = "SubCustomerId", .ColumnName = "SUB_CUSTOMER_ID", .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "DemographicCode", .ColumnName = "DEMOGRAPHIC_CODE", .IsKey = True})
            Schema.Add(New Generated.DateValuePropertyInfo With {.Name = "UserD1", .ColumnName = "USER_D1"})
            Schema.Add(New Generated.DateValuePropertyInfo With {.Name = "UserD2", .ColumnName = "USER_D2"})
        End Sub

        ''' <summary>
        ''' A new Schema is built on each call, so standalone objects never share one.
        ''' </summary>
        Friend Shared Function NewSchema() As Schema
            Dim Schema As New Schema
            DescribeDemographic(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            ' Applies the same description as NewSchema to the collection's own Schema.
            DescribeDemographic(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            ' Creation goes through Generated.CustomisedTypes with CustomerDemographic as the
            ' requested type and this collection as container.
            Return Generated.CustomisedTypes.CreateItem(GetType(CustomerDemographic), Me, Row)
        End Function

    End Class

End Namespace
