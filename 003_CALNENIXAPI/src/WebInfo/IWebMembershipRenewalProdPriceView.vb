' View of one price option for a renewal product: a rate structure and rate code pair, each as an
' ICode and a String, with Price and YourPrice as Decimals plus String forms. Below it hang three
' lists of one type, IWebMembershipRenewalSubProductViewList, for Chapters, SIGs and Donations,
' each with a Has flag. Two methods set selections in them from ArrayLists of keys. IsSelected is
' the only settable property.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalProdPriceView
	Inherits IBusinessObject

#Region " Properties "
    ReadOnly Property ProductId() As Long
    ReadOnly Property RateStructure() As ICode
	ReadOnly Property RateStructureString() As String
	ReadOnly Property RateCode() As ICode
	ReadOnly Property RateCodeString() As String
	ReadOnly Property CurrencyCode() As String
	ReadOnly Property Price() As Decimal
	Property IsSelected() As Boolean
	ReadOnly Property YourPrice() As Decimal
	ReadOnly Property YourPriceFormatted() As String
	ReadOnly Property PriceFormatted() As String
    ReadOnly Property BenefitSummary() As String
    ''' <summary>
    ''' Benefit detail is typed from the MembershipInfo namespace rather than WebInfo.
    ''' </summary>
    ReadOnly Property BenefitInfo() As MembershipInfo.IMembershipRateSubscriptions
    ReadOnly Property UserDefinedField1() As String
    ReadOnly Property UserDefinedField2() As String
    ReadOnly Property UserDefinedField3() As String
    ReadOnly Property UserDefinedField4() As String
    ReadOnly Property UserDefinedField5() As String
    ReadOnly Property ShortName() As String
    ReadOnly Property ProductCode() As String
    ReadOnly Property ParentProduct() As String
    ''' <summary>
    ''' Chapters, SIGs and Donations share one list type, so an item's type does not say which of
    ''' the three lists it came from.
    ''' </summary>
    ReadOnly Property Chapters() As IWebMembershipRenewalSubProductViewList
    ReadOnly Property SIGs() As IWebMembershipRenewalSubProductViewList
    ReadOnly Property Donations() As IWebMembershipRenewalSubProductViewList
    ReadOnly Property DefaultForWebFlag() As Boolean
    ReadOnly Property FormattedRateCodePrice() As String
    ReadOnly Property HasChapters() As Boolean
    ReadOnly Property HasSIGs() As Boolean
    ReadOnly Property HasDonations() As Boolean
    ReadOnly Property HasChaptersAndSIGs() As Boolean
#End Region

#Region " Methods "
    ''' <summary>
    ''' There are two separate setters, one for sub-products and one for donations; each takes an
    ''' untyped ArrayList and returns a Boolean.
    ''' </summary>
    Function SetSubProductSelections(ByVal arrSelectedKeys As ArrayList) As Boolean
    Function SetDonationSelections(ByVal arrSelectedKeys As ArrayList) As Boolean
#End Region

End Interface

End Namespace
