Imports CALNENIX.Enumerations
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Extensions
Imports CALNENIX.API.Core.Collections.Generic
Imports CALNENIX.API.WebInfo
'IMPORTANT: Add any custom Imports below this line.

Namespace WebInfo
<Serializable()> _
Public Class WebMembershipJoinProductsView
	Inherits CALNENIX.API.Generated.WebInfo.WebMembershipJoinProductsView
	Implements IWebMembershipJoinProductsView

#Region "ScalarValue Delegates"

#End Region

#Region "Constructors, InitBusinessObject, & InitializeSchema"
	' New object constructor.
    Public Sub New()
        MyBase.New()
    End Sub

	' New item in list constructor.
    Public Sub New(ByVal Container As IBusinessObjectCollection)
        MyBase.New(Container)
    End Sub

	' /////////////////////////////////////////////////////////
	' //  o r m   m a p   c o n s t r u c t o r s            //
	' /////////////////////////////////////////////////////////

	Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
		MyBase.New(Container, Row)
    End Sub

	' ////////////////////////////////////////////////////////////
	' //  g e n e r a t e d   f i e l d   c o n s t r u c t o r  //
	' ////////////////////////////////////////////////////////////
    Public Sub New(ByVal Schema As ISchema)
        MyBase.New(Schema)
    End Sub
	' Deserializing constructor.
    Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

#End Region

#Region "Properties & Methods"
	''' <summary>
	''' The property name and the Getter key must match the ProductCategory entry added in
	''' WebMembershipJoinProductsViewList.InitializeSchema.
	''' </summary>
	<IsRighteousProperty(False), ScalarValueExtension(GetType(Global.System.String), "")> _
    Public ReadOnly Property ProductCategory As String Implements IWebMembershipJoinProductsView.ProductCategory
		Get
			Return CType(Getter("ProductCategory"), String)
		End Get
	End Property

	<IsRighteousProperty(False), ScalarValueExtension(GetType(Global.System.Boolean), "")> _
    Public ReadOnly Property UserIsEducationRequired As Boolean Implements IWebMembershipJoinProductsView.UserIsEducationRequired
		Get
			' If Getter returns Nothing, CType gives False here and 0 for the Integer below. A
			' missing value then looks the same as a real False or 0.
			Return CType(Getter("UserIsEducationRequired"), Boolean)
		End Get
	End Property

	<IsRighteousProperty(False), ScalarValueExtension(GetType(Global.System.Int32), "")> _
    Public ReadOnly Property UserLetterUploadNumber As Integer Implements IWebMembershipJoinProductsView.UserLetterUploadNumber
		Get
			' Key must match the UserLetterUploadNumber schema entry added in the list class.
			Return CType(Getter("UserLetterUploadNumber"), Integer)
		End Get
	End Property

#End Region

End Class
End Namespace
