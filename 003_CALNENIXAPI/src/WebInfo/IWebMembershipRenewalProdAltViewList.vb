' Typed collection of IWebMembershipRenewalProdAltView entries built on IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalProdAltViewList
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebMembershipRenewalProdAltView
    Function CreateNew() As IWebMembershipRenewalProdAltView
    Function AddNew() As IWebMembershipRenewalProdAltView
    Function Add(ByVal Item As IWebMembershipRenewalProdAltView) As Integer
    Sub Remove(ByVal Item As IWebMembershipRenewalProdAltView)
    ''' <summary>
    ''' Shadows any inherited Fill; loading is keyed by the two sort values and a Long product id,
    ''' the same types the alternate view exposes.
    ''' </summary>
    Shadows Sub Fill(ByVal SortOrder1 As Integer, ByVal SortOrder2 As Decimal, ByVal ProductId As Long)
#End Region

End Interface

End Namespace
