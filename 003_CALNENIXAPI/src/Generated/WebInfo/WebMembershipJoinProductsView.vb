' Maps rows of the view VW_WEB_MEMBERSHIP_JOIN_PRODUCTS to WebMembershipJoinProductsView objects
' held by WebMembershipJoinProductsViewList. Each property reads or writes the row by name through
' Getter and Setter. DescribeView tells the schema which of those names are columns, and here
' those are only ProductId, UniqueId and AddToCartFlag. The list applies that description to its
' own Schema in InitializeSchema, and a standalone object takes a copy from NewSchema. Rows become
' objects of the most derived class that CustomisedTypes finds. Only five properties have setters;
' the rest are read-only.
Imports System.Runtime.Serialization
Imports CALNENIX.API.Core
Imports CALNENIX.API.WebInfo

Namespace Generated.WebInfo

    ''' <summary>
    ''' A membership product offered for joining on the web: one row of the view VW_WEB_MEMBERSHIP_JOIN_PRODUCTS.
    ''' </summary>
    <Serializable()>
    Public Class WebMembershipJoinProductsView
        Inherits BusinessObject
        Implements IWebMembershipJoinProductsView

        Public Sub New()
            ' Gives the object a Schema of its own from DescribeView, so the three described
            ' properties map in the same way as in the list.
            MyBase.New(WebMembershipJoinProductsViewList.NewSchema())
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection)
            ' CustomisedTypes.CreateItem invokes this signature when it is given no row.
            MyBase.New(Container)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
            ' CustomisedTypes.CreateItem invokes this signature for each row the list loads.
            MyBase.New(Container, Row)
        End Sub

        Public Sub New(ByVal Schema As ISchema)
            MyBase.New(Schema)
        End Sub

        Public Property ProductId As Long Implements IWebMembershipJoinProductsView.ProductId
            Get
                ' If Getter gives back Nothing, CLng makes it 0; UniqueId reads in the same way.
                Return CLng(Getter("ProductId"))
            End Get
            Set(ByVal value As Long)
                Setter("ProductId", value)
            End Set
        End Property

        Public ReadOnly Property OrganizationId As String Implements IWebMembershipJoinProductsView.OrganizationId
            Get
                ' Unlike the ApplicationCode getters, there is no String.Empty fallback here: a
                ' Nothing from Getter stays Nothing, for this and the other string properties.
                Return CStr(Getter("OrganizationId"))
            End Get
        End Property

        Public ReadOnly Property OrganizationUnitId As String Implements IWebMembershipJoinProductsView.OrganizationUnitId
            Get
                Return CStr(Getter("OrganizationUnitId"))
            End Get
        End Property

        Public ReadOnly Property ProductCode As String Implements IWebMembershipJoinProductsView.ProductCode
            Get
                Return CStr(Getter("ProductCode"))
            End Get
        End Property

        Public ReadOnly Property ShortName As String Implements IWebMembershipJoinProductsView.ShortName
            Get
                Return CStr(Getter("ShortName"))
            End Get
        End Property

        Public ReadOnly Property WebShortDescription As String Implements IWebMembershipJoinProductsView.WebShortDescription
            Get
                Return CStr(Getter("WebShortDescription"))
            End Get
        End Property

        Public ReadOnly Property WebLongDescription As String Implements IWebMembershipJoinProductsView.WebLongDescription
            Get
                Return CStr(Getter("WebLongDescription"))
            End Get
        End Property

        ''' <summary>
        ''' This property is settable, like ProductId, LargeImageFileName, LanguageShort and
        ''' QuestionnaireTitle; the other properties of this class are read-only.
        ''' </summary>
        Public Property SmallImageFileName As String Implements IWebMembershipJoinProductsView.SmallImageFileName
            Get
                Return CStr(Getter("SmallImageFileName"))
            End Get
            Set(ByVal value As String)
                Setter("SmallImageFileName", value)
            End Set
        End Property

        Public Property LargeImageFileName As String Implements IWebMembershipJoinProductsView.LargeImageFileName
            Get
                Return CStr(Getter("LargeImageFileName"))
            End Get
            Set(ByVal value As String)
                Setter("LargeImageFileName", value)
            End Set
        End Property

        Public Property LanguageShort As String Implements IWebMembershipJoinProductsView.LanguageShort
            Get
                Return CStr(Getter("LanguageShort"))
            End Get
            Set(ByVal value As String)
                Setter("LanguageShort", value)
            End Set
        End Property

        Public ReadOnly Property UniqueId As Long Implements IWebMembershipJoinProductsView.UniqueId
            Get
                Return CLng(Getter("UniqueId"))
            End Get
        End Property

        Public ReadOnly Property LockedForCurrency As String Implements IWebMembershipJoinProductsView.LockedForCurrency
            Get
                Return CStr(Getter("LockedForCurrency"))
            End Get
        End Property

        Public ReadOnly Property AddToCartFlag As Boolean Implements IWebMembershipJoinProductsView.AddToCartFlag
            Get
                ' CBool of Nothing is False, so a missing flag reads as not set.
                Return CBool(Getter("AddToCartFlag"))
            End Get
        End Property

        Public Property QuestionnaireTitle As String Implements IWebMembershipJoinProductsView.QuestionnaireTitle
            Get
                Return CStr(Getter("QuestionnaireTitle"))
            End Get
            Set(ByVal value As String)
                Setter("QuestionnaireTitle", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The membership products of VW_WEB_MEMBERSHIP_JOIN_PRODUCTS. Customisations add the columns they show to
    ''' the schema in InitializeSchema.
    ''' </summary>
    <Serializable()>
    Public Class WebMembershipJoinProductsViewList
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

        Private Shared Sub DescribeView(ByVal Schema As Schema)
            Schema.TableName = "VW_WEB_MEMBERSHIP_JOIN_PRODUCTS"
            ' ProductId is the only key, held as Long.
            Schema.Add(New PropertyInfoBase With {.Name = "ProductId", .ColumnName = "PRODUCT_ID", .Type = GetType(Long), .IsKey = True})
            ' UNIQUE_ID is described as Long but not as a key.
            Schema.Add(New PropertyInfoBase With {.Name = "UniqueId", .ColumnName = "UNIQUE_ID", .Type = GetType(Long)})
            ' The column value reaches the Boolean property through BooleanValuePropertyInfo and
            ' its YES_NO type reference, not through a plain cast.
            Schema.Add(New BooleanValuePropertyInfo With {.Name = "AddToCartFlag", .ColumnName = "ADD_TO_CART_FLAG", .TypeRef = "YES_NO"})
        End Sub

        Friend Shared Function NewSchema() As Schema
            ' Builds a new Schema on each call, so standalone objects never share one description
            ' instance.
            Dim Schema As New Schema
            DescribeView(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            ' Applies the same three descriptions as NewSchema to the list's own Schema.
            DescribeView(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            ' Creates each row's object through CustomisedTypes, so a class deriving from
            ' WebMembershipJoinProductsView in a loaded CALNENIX.API assembly is used instead of
            ' this one.
            Return CustomisedTypes.CreateItem(GetType(WebMembershipJoinProductsView), Me, Row)
        End Function

    End Class

End Namespace
