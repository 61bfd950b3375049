' Typed collection of IOrderVATTaxMaster, indexed by Integer through the default Item. Add returns
' an Integer, and Fill takes one Long id.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderVATTaxMasters
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderVATTaxMaster
        Function CreateNew() As IOrderVATTaxMaster
        Function AddNew() As IOrderVATTaxMaster
        Function Add(ByVal Item As IOrderVATTaxMaster) As Integer
        Sub Remove(ByVal Item As IOrderVATTaxMaster)
        Sub Fill(ByVal OrderVATTaxMasterId As Long)
    End Interface
End Namespace
