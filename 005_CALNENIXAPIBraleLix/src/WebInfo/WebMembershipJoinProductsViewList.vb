' Extends the generated list of membership join product view rows with three extra read-only
' columns. InitializeSchema lets the base schema build first, then appends one property descriptor
' per added column. Each descriptor's Name is the key that WebMembershipJoinProductsView passes to
' Getter, so Name, Type and the view's CType cast must stay in step.
Imports CALNENIX.Enumerations
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Extensions
Imports CALNENIX.API.Core.Collections.Generic

Namespace WebInfo
<Serializable()> _
Public Class WebMembershipJoinProductsViewList
	Inherits CALNENIX.API.Generated.WebInfo.WebMembershipJoinProductsViewList

#Region "ScalarValue Delegates"

#End Region

#Region "Constructors, InitBusinessObject, & InitializeSchema"
	' Deserializing constructor.
    Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

	' New object constructor.
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>Constructor used for querying the view by OrgId and OrgUnitId.</summary>
    Public Sub New(ByVal OrgId As String, ByVal OrgUnitId As String)
        MyBase.New(OrgId, OrgUnitId)
    End Sub

	''' <summary>Constructor is both Read Only and Indirect because parent is a Referecne View.</summary>
    Public Sub New(ByVal Name As String, ByVal ParentObject As IBusinessObject)
        MyBase.New(Name, ParentObject)
    End Sub

	Protected Overrides Sub InitializeSchema()
		' Runs first so the generated properties are already in Schema before the three added ones
		' are appended.
		MyBase.InitializeSchema()
		Dim ProductCategoryProperty As New StringValuePropertyInfo
		With ProductCategoryProperty
			' Must equal the string the view passes to Getter, while ColumnName gives the source
			' data column.
			.Name = "ProductCategory"
			.ColumnName = "PRODUCT_CATEGORY"
			.IsValueType = True
			.PropertyType=PropertyTypeEnum.DataValue
			.Type=GetType(String)
			.Caption = "Product Category"
			.Description = "This value property shows the PRODUCT CATEGORY."
			' Read access matches the view, which exposes these values only through ReadOnly
			' properties.
			.AccessModifier = AccessModifiers.Read
			.TypeRef = "varchar"
		End With
		Schema.Add(ProductCategoryProperty)
		Dim UserIsEducationRequiredProperty As New BooleanValuePropertyInfo
		With UserIsEducationRequiredProperty
			.Name = "UserIsEducationRequired"
			.ColumnName = "USR_IS_EDUCATION_REQUIRED"
			.IsValueType = True
			.PropertyType=PropertyTypeEnum.DataValue
			.Type=GetType(Boolean)
			.Caption = "Is Education Required"
			.Description = "This value property shows the USR_IS_EDUCATION_REQUIRED."
			.AccessModifier = AccessModifiers.Read
			.TypeRef = "YES_NO"
		End With
		Schema.Add(UserIsEducationRequiredProperty)
		Dim UserLetterUploadNumberProperty As New IntegerValuePropertyInfo
		With UserLetterUploadNumberProperty
			.Name = "UserLetterUploadNumber"
			.ColumnName = "USR_LETTER_UPLOAD_NUMBER"
			.IsValueType = True
			.PropertyType=PropertyTypeEnum.DataValue
			' Integer here matches the CType(..., Integer) cast in the view's
			' UserLetterUploadNumber getter.
			.Type=GetType(Integer)
			.Caption = "User Letter Upload Number"
			.Description = "This value property shows the USR_LETTER_UPLOAD_NUMBER."
			.AccessModifier = AccessModifiers.Read
			.TypeRef = "int"
		End With
		Schema.Add(UserLetterUploadNumberProperty)
	End Sub
#End Region

#Region "Properties & Methods"

#End Region

End Class
End Namespace
