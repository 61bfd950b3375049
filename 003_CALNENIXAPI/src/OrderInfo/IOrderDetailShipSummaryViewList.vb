' Declares the typed collection of IOrderDetailShipSummaryView rows. Fill takes organization,
' organization unit and order number but no line number, so it is keyed at order level.
Imports CALNENIX.API.Core
Namespace OrderInfo

Public Interface IOrderDetailShipSummaryViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailShipSummaryView

    Function CreateNew() As IOrderDetailShipSummaryView
    Function AddNew() As IOrderDetailShipSummaryView
    Function Add(ByVal Item As IOrderDetailShipSummaryView) As Integer
    Sub Remove(ByVal Item As IOrderDetailShipSummaryView)

    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal OrderNumber As String)
End Interface
End Namespace
