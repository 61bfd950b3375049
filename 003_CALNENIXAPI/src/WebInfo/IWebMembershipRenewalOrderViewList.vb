' Typed collection of IWebMembershipRenewalOrderView entries on IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalOrderViewList
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebMembershipRenewalOrderView
    Function CreateNew() As IWebMembershipRenewalOrderView
    Function AddNew() As IWebMembershipRenewalOrderView
    Function Add(ByVal Item As IWebMembershipRenewalOrderView) As Integer
    Sub Remove(ByVal Item As IWebMembershipRenewalOrderView)
    ''' <summary>
    ''' Shadows any inherited Fill; loading takes an order number and an Integer product id,
    ''' matching the Integer ProductId on the order view.
    ''' </summary>
    Shadows Sub Fill(ByVal OrderNumber As String, ByVal ProductId As Integer)
#End Region

End Interface

End Namespace
