' Typed collection of IOrderSalesTax rows, the type that IOrderSalesTaxMaster.OrderSalesTaxes
' returns. Add returns an Integer, and Fill takes one Long id.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderSalesTaxes
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderSalesTax
        Function CreateNew() As IOrderSalesTax
        Function AddNew() As IOrderSalesTax
        Function Add(ByVal Item As IOrderSalesTax) As Integer
        Sub Remove(ByVal Item As IOrderSalesTax)
        Sub Fill(ByVal OrderSalesTaxId As Long)
    End Interface
End Namespace
