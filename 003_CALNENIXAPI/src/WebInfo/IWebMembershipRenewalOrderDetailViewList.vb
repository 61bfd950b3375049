' Typed collection of renewal order detail lines on IBusinessObjectCollection; its indexer and
' add, create and remove members all use IWebMembershipRenewalOrderDetailView.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebMembershipRenewalOrderDetailViewList
	Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebMembershipRenewalOrderDetailView
    Function CreateNew() As IWebMembershipRenewalOrderDetailView
    Function AddNew() As IWebMembershipRenewalOrderDetailView
    Function Add(ByVal Item As IWebMembershipRenewalOrderDetailView) As Integer
    Sub Remove(ByVal Item As IWebMembershipRenewalOrderDetailView)
    ''' <summary>
    ''' Shadows hides any inherited Fill, so through this interface the list is loaded only by order
    ''' number, Decimal line number and Long product id.
    ''' </summary>
    Shadows Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal, ByVal ProductId As Long)
#End Region

End Interface

End Namespace
