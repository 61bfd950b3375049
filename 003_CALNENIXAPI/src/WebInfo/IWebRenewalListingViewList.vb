' Typed collection of IWebRenewalListingView entries on IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebRenewalListingViewList
    Inherits IBusinessObjectCollection

#Region " Methods "
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IWebRenewalListingView
    Function CreateNew() As IWebRenewalListingView
    Function AddNew() As IWebRenewalListingView
    Function Add(ByVal Item As IWebRenewalListingView) As Integer
    Sub Remove(ByVal Item As IWebRenewalListingView)
    ''' <summary>
    ''' Shadows any inherited Fill; the list is loaded by order number and a Decimal line number.
    ''' </summary>
    Shadows Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)
#End Region

End Interface

End Namespace
