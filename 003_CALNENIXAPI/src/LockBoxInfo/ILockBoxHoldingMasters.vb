' Collection contract for ILockBoxHoldingMaster headers, indexed by position and loaded by Fill.
Namespace LockBoxInfo
Public Interface ILockBoxHoldingMasters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ILockBoxHoldingMaster
    Function CreateNew() As ILockBoxHoldingMaster
    Function AddNew() As ILockBoxHoldingMaster
    Function Add(ByVal Item As ILockBoxHoldingMaster) As Integer
    Sub Remove(ByVal Item As ILockBoxHoldingMaster)
    ''' <summary>
    ''' Fill puts Batch before FileId, the reverse of ILockBoxHoldingMasterInfoViewList.Fill.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Batch As String, ByVal FileId As Long)

End Interface
End Namespace
