' Typed collection of IWebMembershipRenewalsView entries on IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalsViewList
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebMembershipRenewalsView
    Function CreateNew() As IWebMembershipRenewalsView
    Function AddNew() As IWebMembershipRenewalsView
    Function Add(ByVal Item As IWebMembershipRenewalsView) As Integer
    Sub Remove(ByVal Item As IWebMembershipRenewalsView)
    ''' <summary>
    ''' Shadows any inherited Fill; the list is loaded by order number and a Decimal line number.
    ''' </summary>
    Shadows Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)
#End Region

End Interface

End Namespace
