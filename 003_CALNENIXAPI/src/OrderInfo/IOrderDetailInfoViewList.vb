' Declares a typed collection of IOrderDetailInfoView items on top of IBusinessObjectCollection.
' It has an indexer and create, add and remove members, and its Fill is keyed by organization,
' organization unit, order number and line number.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderDetailInfoViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailInfoView

    Function CreateNew() As IOrderDetailInfoView
    Function AddNew() As IOrderDetailInfoView

    Function Add(ByVal Item As IOrderDetailInfoView) As Integer
    Sub Remove(ByVal Item As IOrderDetailInfoView)

    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)

End Interface
End Namespace
