' Typed collection of IWebMembershipRenewalProdPriceView entries on IBusinessObjectCollection,
' plus one list-level property.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalProdPriceViewList
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebMembershipRenewalProdPriceView
    Function CreateNew() As IWebMembershipRenewalProdPriceView
    Function AddNew() As IWebMembershipRenewalProdPriceView
    Function Add(ByVal Item As IWebMembershipRenewalProdPriceView) As Integer
    Sub Remove(ByVal Item As IWebMembershipRenewalProdPriceView)
    ''' <summary>
    ''' Shadows any inherited Fill; loading takes a Long product id plus rate structure and rate
    ''' code as plain Strings, not as ICode values.
    ''' </summary>
    Shadows Sub Fill(ByVal ProductId As Long, ByVal RateStructure As String, ByVal RateCode As String)
#End Region

#Region " Properties "
    ''' <summary>
    ''' SelectedPrice is a String, not a Decimal or a price view.
    ''' </summary>
    ReadOnly Property SelectedPrice() As String
#End Region

End Interface

End Namespace
