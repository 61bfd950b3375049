' Typed collection of IOrderVATTax, the type that IOrderVATTaxMaster.OrderVATTaxes returns. Fill
' takes one Long id.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderVATTaxes
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderVATTax
        Function CreateNew() As IOrderVATTax
        Function AddNew() As IOrderVATTax
        Function Add(ByVal Item As IOrderVATTax) As Integer
        Sub Remove(ByVal Item As IOrderVATTax)
        Sub Fill(ByVal OrderVATTaxId As Long)
    End Interface
End Namespace
