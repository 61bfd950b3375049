' Collection contract for ILockBoxHoldingDetail lines, indexed by position and loaded by Fill with
' a five-part key.
Namespace LockBoxInfo
Public Interface ILockBoxHoldingDetails
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ILockBoxHoldingDetail
    Function CreateNew() As ILockBoxHoldingDetail
    Function AddNew() As ILockBoxHoldingDetail
    Function Add(ByVal Item As ILockBoxHoldingDetail) As Integer
    Sub Remove(ByVal Item As ILockBoxHoldingDetail)
    ''' <summary>
    ''' The key order is organization, unit, batch, file, bank sequence. BankSeq is an Integer here,
    ''' as on the element.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Batch As String, ByVal FileId As Long, ByVal BankSeq As Integer)
End Interface
End Namespace
