' Typed collection of IOrderSalesTaxMaster over IBusinessObjectCollection, indexed by Integer
' through the default Item. Add returns an Integer, and Fill takes one Long id.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderSalesTaxMasters
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderSalesTaxMaster
        Function CreateNew() As IOrderSalesTaxMaster
        Function AddNew() As IOrderSalesTaxMaster
        Function Add(ByVal Item As IOrderSalesTaxMaster) As Integer
        Sub Remove(ByVal Item As IOrderSalesTaxMaster)
        Sub Fill(ByVal OrderSalesTaxMasterId As Long)
    End Interface
End Namespace
