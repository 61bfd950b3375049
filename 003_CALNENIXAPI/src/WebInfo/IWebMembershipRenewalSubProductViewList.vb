' Typed collection of IWebMembershipRenewalSubProductView entries on IBusinessObjectCollection,
' the single type behind chapter, SIG and donation lists.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalSubProductViewList
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebMembershipRenewalSubProductView
    Function CreateNew() As IWebMembershipRenewalSubProductView
    Function AddNew() As IWebMembershipRenewalSubProductView
    Function Add(ByVal Item As IWebMembershipRenewalSubProductView) As Integer
    Sub Remove(ByVal Item As IWebMembershipRenewalSubProductView)
    ''' <summary>
    ''' Shadows any inherited Fill; the load key is a Long product id plus rate structure, rate code
    ''' and currency code as Strings, so one call selects by a single price option and currency.
    ''' </summary>
    Shadows Sub Fill(ByVal ProductId As Long, ByVal RateStructure As String, ByVal RateCode As String, ByVal CurrencyCode As String)
#End Region

End Interface

End Namespace
