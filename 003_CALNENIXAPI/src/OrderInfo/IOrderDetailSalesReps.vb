' Declares the typed collection of IOrderDetailSalesRep items. Its Fill takes only an
' OrderDetailSalesRepId, not an order number and line.
Imports CALNENIX.API.Core

Namespace OrderInfo

    Public Interface IOrderDetailSalesReps
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailSalesRep

        Function CreateNew() As IOrderDetailSalesRep
        Function AddNew() As IOrderDetailSalesRep

        Function Add(ByVal Item As IOrderDetailSalesRep) As Integer
        Sub Remove(ByVal Item As IOrderDetailSalesRep)

        Sub Fill(ByVal OrderDetailSalesRepId As Long)

    End Interface

End Namespace
