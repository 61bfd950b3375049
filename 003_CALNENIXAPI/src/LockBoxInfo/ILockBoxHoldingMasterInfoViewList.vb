' Collection contract for ILockBoxHoldingMasterInfoView entries, indexed by position and loaded by
' Fill.
Namespace LockBoxInfo

    Public Interface ILockBoxHoldingMasterInfoViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ILockBoxHoldingMasterInfoView
        Function CreateNew() As ILockBoxHoldingMasterInfoView
        Function AddNew() As ILockBoxHoldingMasterInfoView
        Function Add(ByVal Item As ILockBoxHoldingMasterInfoView) As Integer
        Sub Remove(ByVal Item As ILockBoxHoldingMasterInfoView)
        ''' <summary>
        ''' Fill puts FileId before Batch, the reverse of ILockBoxHoldingMasters.Fill. Positional
        ''' callers must follow the order of whichever collection they call.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal FileId As Long, ByVal Batch As String)
    End Interface

End Namespace
