' Typed collection of IOrderSalesRepCustomer over IBusinessObjectCollection, indexed by Integer
' through the default Item, so code can write list(0). Add returns an Integer, and Fill takes a
' single Long id.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderSalesRepCustomers
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderSalesRepCustomer
        Function CreateNew() As IOrderSalesRepCustomer
        Function AddNew() As IOrderSalesRepCustomer
        Function Add(ByVal Item As IOrderSalesRepCustomer) As Integer
        Sub Remove(ByVal Item As IOrderSalesRepCustomer)
        Sub Fill(ByVal OrderSalesRepCustomerId As Long)
    End Interface
End Namespace
