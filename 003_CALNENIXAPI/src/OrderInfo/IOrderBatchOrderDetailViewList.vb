' Declares the typed list contract for batch order detail views. Unlike the other lists here, it
' declares no Fill of its own and has only the typed members.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderBatchOrderDetailViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderBatchOrderDetailView
    Function CreateNew() As IOrderBatchOrderDetailView
    Function AddNew() As IOrderBatchOrderDetailView
    Function Add(ByVal Item As IOrderBatchOrderDetailView) As Integer
    Sub Remove(ByVal Item As IOrderBatchOrderDetailView)
End Interface
End Namespace
