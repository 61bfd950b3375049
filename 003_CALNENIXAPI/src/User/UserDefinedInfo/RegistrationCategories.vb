' Maps three tables onto business objects: a customer's registration category per period, the
' categories an organization unit defines, and the criteria for each category. Each collection has
' a private Describe method that fills a Schema. NewSchema (used by the item's parameterless
' constructor) and InitializeSchema both call it, so standalone items and loaded rows share one
' mapping. CreateItem builds each item from a row through Generated.CustomisedTypes. A definition
' loads its own criteria lazily: it builds a criteria collection, filters it on its organization,
' unit and category, and fills it once.
Imports System.Runtime.Serialization
Imports CALNENIX.API.Core
Imports CALNENIX.Enumerations

Namespace User.UserDefinedInfo

    ''' <summary>
    ''' A registration category an organization unit defines, in its sort order.
    ''' </summary>
    Public Interface IUserDefinedRegCategoryDefinition
        Inherits IBusinessObject

        ''' <summary>
        ''' SortOrder is backed by the SORT_ORDER column of USR_REG_CATEGORY_DEFINITION.
        ''' </summary>
        Property SortOrder() As Integer

    End Interface

    Public Interface IUserDefinedRegCategoryDefinitions
        Inherits IBusinessObjectCollection

        ''' <summary>
        ''' This typed indexer shadows the base Item so that callers get definitions without
        ''' casting.
        ''' </summary>
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IUserDefinedRegCategoryDefinition

    End Interface

    ''' <summary>
    ''' The criteria that qualify a customer for a registration category.
    ''' </summary>
    Public Interface IUserDefinedRegCategoryDefinitionCriterias
        Inherits IBusinessObjectCollection
    End Interface

    ''' <summary>
    ''' The registration category of a customer for a period: one row of USR_REGISTRATION_CATEGORY, set by the
    ''' system (ManualFlag False) or by hand.
    ''' </summary>
    <Serializable()>
    Public Class UserDefinedRegistrationCategory
        Inherits BusinessObject

        Public Sub New()
            ' A category created outside a collection takes its mapping from
            ' UserDefinedRegistrationCategories.NewSchema, the same one that loaded rows use.
            MyBase.New(UserDefinedRegistrationCategories.NewSchema())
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
                ' A Nothing from Getter becomes String.Empty, so this getter never returns
                ' Nothing. The other string properties in this file follow the same rule.
                Return If(CStr(Getter("MasterCustomerId")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("MasterCustomerId", value)
            End Set
        End Property

        Public Property SubCustomerId As Integer
            Get
                Return CInt(Getter("SubCustomerId"))
            End Get
            Set(ByVal value As Integer)
                Setter("SubCustomerId", value)
            End Set
        End Property

        Public Overridable Property RegistrationCategory As String
            Get
                Return If(CStr(Getter("RegistrationCategory")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("RegistrationCategory", value)
            End Set
        End Property

        Public Property ManualFlag As Boolean
            Get
                ' The schema maps ManualFlag through BooleanValuePropertyInfo onto a String column
                ' with TypeRef YES_NO. CBool here relies on Getter returning a value it can
                ' convert.
                Return CBool(Getter("ManualFlag"))
            End Get
            Set(ByVal value As Boolean)
                Setter("ManualFlag", value)
            End Set
        End Property

        Public Property BeginDate As Date
            Get
                ' BeginDate is part of the key, so one customer can hold the same category in
                ' several rows that differ only by BeginDate.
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
    ''' The registration categories of USR_REGISTRATION_CATEGORY.
    ''' </summary>
    <Serializable()>
    Public Class UserDefinedRegistrationCategories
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

        Private Shared Sub DescribeCategory(ByVal Schema As Schema)
            Schema.TableName = "USR_REGISTRATION_CATEGORY"
            ' The key is MasterCustomerId, SubCustomerId, RegistrationCategory and BeginDate
            ' together. For example, customer A, sub 0, category X starting on two different dates
            ' gives two distinct rows.
            Schema.Add(New StringValuePropertyInfo With {.Name = "MasterCustomerId", .ColumnName = "MASTER_CUSTOMER_ID", .IsKey = True})
            Schema.Add(New IntegerValuePropertyInfo With {.Name = "SubCustomerId", .ColumnName = "SUB_CUSTOMER_ID", .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "RegistrationCategory", .ColumnName = "REGISTRATION_CATEGORY", .IsKey = True})
            ' The explicit Type of String sets the stored column type for this property, while the
            ' property itself is exposed as Boolean.
            Schema.Add(New BooleanValuePropertyInfo With {.Name = "ManualFlag", .ColumnName = "MANUAL_FLAG", .TypeRef = "YES_NO", .Type = GetType(String)})
            Schema.Add(New Generated.DateValuePropertyInfo With {.Name = "BeginDate", .ColumnName = "BEGIN_DATE", .IsKey = True})
            ' EndDate is not part of the key, so changing it updates a row without changing which
            ' row it is.
            Schema.Add(New Generated.DateValuePropertyInfo With {.Name = "EndDate", .ColumnName = "END_DATE"})
        End Sub

        Friend Shared Function NewSchema() As Schema
            Dim Schema As New Schema
            DescribeCategory(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            DescribeCategory(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            ' Each row becomes a UserDefinedRegistrationCategory through the shared factory, with
            ' this collection as its container.
            Return Generated.CustomisedTypes.CreateItem(GetType(UserDefinedRegistrationCategory), Me, Row)
        End Function

    End Class

    ''' <summary>
    ''' A registration category of an organization unit: one row of USR_REG_CATEGORY_DEFINITION, in SortOrder
    ''' (1 first).
    ''' </summary>
    <Serializable()>
    Public Class UserDefinedRegCategoryDefinition
        Inherits BusinessObject
        Implements IUserDefinedRegCategoryDefinition

        ''' <summary>
        ''' _Criterias caches the criteria collection. It is Nothing until
        ''' UserDefinedRegCategoryDefinitionCriterias is first read.
        ''' </summary>
        Private _Criterias As IUserDefinedRegCategoryDefinitionCriterias

        Public Sub New()
            ' A standalone definition uses the schema from
            ' UserDefinedRegCategoryDefinitions.NewSchema, so it has the same four mapped
            ' properties as a loaded row.
            MyBase.New(UserDefinedRegCategoryDefinitions.NewSchema())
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

        Public Property OrganizationId As String
            Get
                Return If(CStr(Getter("OrganizationId")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("OrganizationId", value)
            End Set
        End Property

        Public Property OrganizationUnitId As String
            Get
                Return If(CStr(Getter("OrganizationUnitId")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("OrganizationUnitId", value)
            End Set
        End Property

        Public Property RegistrationCategory As String
            Get
                Return If(CStr(Getter("RegistrationCategory")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("RegistrationCategory", value)
            End Set
        End Property

        Public Property SortOrder As Integer Implements IUserDefinedRegCategoryDefinition.SortOrder
            Get
                Return CInt(Getter("SortOrder"))
            End Get
            Set(ByVal value As Integer)
                Setter("SortOrder", value)
            End Set
        End Property

        ''' <summary>
        ''' The criteria of this category in its organization unit, read once.
        ''' </summary>
        Public ReadOnly Property UserDefinedRegCategoryDefinitionCriterias As IUserDefinedRegCategoryDefinitionCriterias
            Get
                ' The load runs only while the cache is empty. After the first read, changing
                ' OrganizationId, OrganizationUnitId or RegistrationCategory does not reload the
                ' criteria, and an empty result is cached just like a full one.
                If _Criterias Is Nothing Then
                    ' The collection is obtained by namespace and name. DirectCast throws
                    ' InvalidCastException if the object returned does not implement
                    ' IUserDefinedRegCategoryDefinitionCriterias.
                    Dim Criterias As IUserDefinedRegCategoryDefinitionCriterias = DirectCast(GetCollection(NamespaceEnum.UserDefinedInfo, "UserDefinedRegCategoryDefinitionCriterias"), IUserDefinedRegCategoryDefinitionCriterias)
                    ' These three filter names match the Name values in DescribeCriteria. A
                    ' definition with organization O, unit U and category C therefore loads only
                    ' criteria rows whose columns hold O, U and C.
                    Criterias.Filter.Add("OrganizationId", OrganizationId)
                    Criterias.Filter.Add("OrganizationUnitId", OrganizationUnitId)
                    Criterias.Filter.Add("RegistrationCategory", RegistrationCategory)
                    ' Fill runs after all three filters are added. Filling earlier would load
                    ' criteria of other categories or units.
                    Criterias.Fill()
                    ' The cache is set only after Fill returns. If Fill throws, _Criterias stays
                    ' Nothing and the next read tries again.
                    _Criterias = Criterias
                End If
                Return _Criterias
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The registration categories of USR_REG_CATEGORY_DEFINITION.
    ''' </summary>
    <Serializable()>
    Public Class UserDefinedRegCategoryDefinitions
        Inherits BusinessObjectCollection
        Implements IUserDefinedRegCategoryDefinitions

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

        Private Shared Sub DescribeDefinition(ByVal Schema As Schema)
            Schema.TableName = "USR_REG_CATEGORY_DEFINITION"
            ' The key is organization, unit and category. SortOrder is not part of the key, and
            ' nothing in this schema stops two categories from sharing a SortOrder.
            Schema.Add(New StringValuePropertyInfo With {.Name = "OrganizationId", .ColumnName = "ORGANIZATION_ID", .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "OrganizationUnitId", .ColumnName = "ORGANIZATION_UNIT_ID", .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "RegistrationCategory", .ColumnName = "REGISTRATION_CATEGORY", .IsKey = True})
            Schema.Add(New IntegerValuePropertyInfo With {.Name = "SortOrder", .ColumnName = "SORT_ORDER"})
        End Sub

        Friend Shared Function NewSchema() As Schema
            Dim Schema As New Schema
            DescribeDefinition(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            DescribeDefinition(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            ' Each row becomes a UserDefinedRegCategoryDefinition, and that type is the one that
            ' implements the typed interface Item returns.
            Return Generated.CustomisedTypes.CreateItem(GetType(UserDefinedRegCategoryDefinition), Me, Row)
        End Function

        Default Public Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IUserDefinedRegCategoryDefinition Implements IUserDefinedRegCategoryDefinitions.Item
            Get
                ' DirectCast throws InvalidCastException if the item at nIndex is not an
                ' IUserDefinedRegCategoryDefinition.
                Return DirectCast(MyBase.Item(nIndex), IUserDefinedRegCategoryDefinition)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A criterion qualifying customers for a registration category in a period: one row of
    ''' USR_REG_CATEGORY_CRITERIA (a demographic code, a membership product or product group, a member
    ''' organization unit).
    ''' </summary>
    <Serializable()>
    Public Class UserDefinedRegCategoryDefinitionCriteria
        Inherits BusinessObject

        Public Sub New()
            ' A standalone criterion takes its mapping from
            ' UserDefinedRegCategoryDefinitionCriterias.NewSchema.
            MyBase.New(UserDefinedRegCategoryDefinitionCriterias.NewSchema())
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

        Public Property OrganizationId As String
            Get
                Return If(CStr(Getter("OrganizationId")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("OrganizationId", value)
            End Set
        End Property

        Public Property OrganizationUnitId As String
            Get
                Return If(CStr(Getter("OrganizationUnitId")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("OrganizationUnitId", value)
            End Set
        End Property

        Public Property RegistrationCategory As String
            Get
                Return If(CStr(Getter("RegistrationCategory")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("RegistrationCategory", value)
            End Set
        End Property

        Public Property BeginDate As Date
            Get
                ' BeginDate and EndDate give the period in which this criterion applies to its
                ' category.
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

        Public Property DemographicCode As String
            Get
                Return If(CStr(Getter("DemographicCode")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("DemographicCode", value)
            End Set
        End Property

        ''' <summary>
        ''' The demographic code; its Code is DemographicCode.
        ''' </summary>
        Public ReadOnly Property Demographic As ICode
            Get
                ' Each read builds a new PropertyCode around two lambdas that read and write
                ' DemographicCode on this object, so setting the code through the ICode changes
                ' this row.
                Return New Generated.PropertyCode(Function() DemographicCode, Sub(v) DemographicCode = v)
            End Get
        End Property

        Public Property MemberOrganizationId As String
            Get
                Return If(CStr(Getter("MemberOrganizationId")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("MemberOrganizationId", value)
            End Set
        End Property

        Public Overridable Property MemberProduct As String
            Get
                Return If(CStr(Getter("MemberProduct")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("MemberProduct", value)
            End Set
        End Property

        Public Overridable Property MemberGroup As String
            Get
                Return If(CStr(Getter("MemberGroup")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("MemberGroup", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The criteria of USR_REG_CATEGORY_CRITERIA.
    ''' </summary>
    <Serializable()>
    Public Class UserDefinedRegCategoryDefinitionCriterias
        Inherits BusinessObjectCollection
        Implements IUserDefinedRegCategoryDefinitionCriterias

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

        Private Shared Sub DescribeCriteria(ByVal Schema As Schema)
            ' No property here is marked IsKey, unlike in the other two schemas in this file.
            Schema.TableName = "USR_REG_CATEGORY_CRITERIA"
            ' OrganizationId, OrganizationUnitId and RegistrationCategory are the names that a
            ' definition's criteria property filters on, and they tie each criterion to its
            ' definition.
            Schema.Add(New StringValuePropertyInfo With {.Name = "OrganizationId", .ColumnName = "ORGANIZATION_ID"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "OrganizationUnitId", .ColumnName = "ORGANIZATION_UNIT_ID"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "RegistrationCategory", .ColumnName = "REGISTRATION_CATEGORY"})
            Schema.Add(New Generated.DateValuePropertyInfo With {.Name = "BeginDate", .ColumnName = "BEGIN_DATE"})
            Schema.Add(New Generated.DateValuePropertyInfo With {.Name = "EndDate", .ColumnName = "END_DATE"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "DemographicCode", .ColumnName = "DEMOGRAPHIC_CODE"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "MemberOrganizationId", .ColumnName = "MEMBER_ORGANIZATION_ID"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "MemberProduct", .ColumnName = "MEMBER_PRODUCT"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "MemberGroup", .ColumnName = "MEMBER_GROUP"})
        End Sub

        Friend Shared Function NewSchema() As Schema
            Dim Schema As New Schema
            DescribeCriteria(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            DescribeCriteria(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            ' Each row becomes a UserDefinedRegCategoryDefinitionCriteria through the shared
            ' factory, with this collection as its container.
            Return Generated.CustomisedTypes.CreateItem(GetType(UserDefinedRegCategoryDefinitionCriteria), Me, Row)
        End Function

    End Class

End Namespace
