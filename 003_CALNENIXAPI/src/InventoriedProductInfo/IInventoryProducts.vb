' Collection contract for IInventoryProduct records, indexed by position and loaded by Fill with a
' ProductId.
Namespace InventoriedProductInfo
Public Interface IInventoryProducts
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IInventoryProduct
    Function CreateNew() As IInventoryProduct
    Function AddNew() As IInventoryProduct
    Function Add(ByVal Item As IInventoryProduct) As Integer
    Sub Remove(ByVal Item As IInventoryProduct)
    Overloads Sub Fill(ByVal ProductId As Long)
    ''' <summary>
    ''' ResetTransactions takes no arguments and returns nothing, so it acts on the collection as a
    ''' whole.
    ''' </summary>
    Sub ResetTransactions()
End Interface
End Namespace
