' View of one alternate membership product offered at renewal. It reaches down to two kinds of
' child list: PricingInfo, a list of price views, and RelatedSubscriptions and
' RelatedMiscProducts, which share the type IWebMembershipRenewalRelatedProductViewList. Has flags
' sit beside those lists. SetRelatedProductSelections takes an ArrayList of keys and returns a
' Boolean.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalProdAltView
	Inherits IBusinessObject

#Region " Properties "
    ReadOnly Property RelatedProductId() As Long
    ReadOnly Property ProductId() As Long
    ReadOnly Property ProductCode() As String
    ReadOnly Property ShortName() As String
    ReadOnly Property CurrencyCode() As String
    ''' <summary>
    ''' IsSelected is the only settable property, so selection is the only state a caller can change
    ''' directly.
    ''' </summary>
    Property IsSelected() As Boolean
    ReadOnly Property BestRateStructure() As String
    ReadOnly Property ParentProduct() As String
    ReadOnly Property UserDefinedField1() As String
    ReadOnly Property UserDefinedField2() As String
    ReadOnly Property UserDefinedField3() As String
    ReadOnly Property UserDefinedField4() As String
    ReadOnly Property UserDefinedField5() As String
    ''' <summary>
    ''' SortOrder1 as Integer and SortOrder2 as Decimal match the first two arguments of the list's
    ''' Fill, in the same types.
    ''' </summary>
    ReadOnly Property SortOrder1() As Integer
    ReadOnly Property SortOrder2() As Decimal
    ReadOnly Property QualifiedRateStructures() As ArrayList
    ReadOnly Property SmallImageFileName() As String
    ReadOnly Property LargeImageFileName() As String
    ReadOnly Property PricingInfo() As IWebMembershipRenewalProdPriceViewList
    ''' <summary>
    ''' Subscriptions and miscellaneous products use one list type, so only the property name tells
    ''' the two groups apart.
    ''' </summary>
    ReadOnly Property RelatedSubscriptions() As IWebMembershipRenewalRelatedProductViewList
    ReadOnly Property RelatedMiscProducts() As IWebMembershipRenewalRelatedProductViewList
    ReadOnly Property SelectedItems() As ArrayList
    ReadOnly Property OrderNo() As String
    ReadOnly Property OrderLineNo() As Integer
    ReadOnly Property ShortDescription() As String
    ReadOnly Property OrderSummary() As String
    ReadOnly Property HasRelatedSubscriptions() As Boolean
    ReadOnly Property HasRelatedMiscProducts() As Boolean
    ReadOnly Property HasRelatedProducts() As Boolean
#End Region

#Region " Methods "
    ''' <summary>
    ''' Keys arrive in an untyped ArrayList, so the compiler does not check their element type.
    ''' </summary>
    Function SetRelatedProductSelections(ByVal arrSelectedKeys As ArrayList) As Boolean
#End Region

End Interface

End Namespace
