' Collection contract for ILockBoxMapReceiptType rows, indexed by position and loaded by Fill.
Namespace LockBoxInfo
Public Interface ILockBoxMapReceiptTypes
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ILockBoxMapReceiptType
    Function CreateNew() As ILockBoxMapReceiptType
    Function AddNew() As ILockBoxMapReceiptType
    Function Add(ByVal Item As ILockBoxMapReceiptType) As Integer
    Sub Remove(ByVal Item As ILockBoxMapReceiptType)
    ''' <summary>
    ''' The key order is MapId, then the record type code as a String, then the bank receipt type.
    ''' </summary>
    Overloads Sub Fill(ByVal MapId As String, ByVal RecordTypeCode As String, ByVal BankReceiptType As String)

End Interface
End Namespace
