' Collection contract for IInventoryTransaction records, indexed by position and loaded by Fill
' with one transaction number.
Namespace InventoriedProductInfo
Public Interface IInventoryTransactions
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IInventoryTransaction
    Function CreateNew() As IInventoryTransaction
    Function AddNew() As IInventoryTransaction
    Function Add(ByVal Item As IInventoryTransaction) As Integer
    Sub Remove(ByVal Item As IInventoryTransaction)
    ''' <summary>
    ''' Fill takes only InventoryTransactionNumber, so each call targets a single numbered
    ''' transaction.
    ''' </summary>
    Overloads Sub Fill(ByVal InventoryTransactionNumber As Long)

End Interface
End Namespace
