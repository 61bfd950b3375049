' View of a product related to a renewal membership, the item type of the alternate view's
' RelatedSubscriptions and RelatedMiscProducts lists. It carries its own PricingInfo price list
' and a default price as both a Decimal and a String. IsSelected and RateCodeLookup are its only
' settable members.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalRelatedProductView
	Inherits IBusinessObject

#Region " Properties "
    ReadOnly Property RelatedProductId() As Long
    ReadOnly Property ProductId() As Long
    ReadOnly Property ProductCode() As String
    ReadOnly Property ParentProduct() As String
    ReadOnly Property ShortName() As String
    ReadOnly Property Subsystem() As String
    ReadOnly Property CurrencyCode() As String
    ReadOnly Property SmallImageFileName() As String
    ReadOnly Property LargeImageFileName() As String
    ReadOnly Property UserDefinedField1() As String
    ReadOnly Property UserDefinedField2() As String
    ReadOnly Property UserDefinedField3() As String
    ReadOnly Property UserDefinedField4() As String
    ReadOnly Property UserDefinedField5() As String
    Property IsSelected() As Boolean
    ReadOnly Property RateStructure() As ICode
	ReadOnly Property RateStructureString() As String
    ''' <summary>
    ''' Uses the same price list type as the alternate view's PricingInfo.
    ''' </summary>
    ReadOnly Property PricingInfo() As IWebMembershipRenewalProdPriceViewList
    ReadOnly Property DefaultPrice() As Decimal
    ReadOnly Property DefaultPriceFormatted() As String
    ''' <summary>
    ''' RateCodeLookup is a settable ICode, while RateStructure beside it is read-only.
    ''' </summary>
    Property RateCodeLookup() As ICode
    ReadOnly Property OrderNo() As String
    ReadOnly Property OrderLineNo() As Integer
    ReadOnly Property ShortDescription() As String
#End Region

End Interface

End Namespace
