' Read-only view of one lock box file, identified by organization, unit and file ID, that exposes
' both its holding masters and its holding master info views as child collections.
Namespace LockBoxInfo
Public Interface ILockBoxFileListView
    Inherits CALNENIX.API.Core.IBusinessObject

    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property FileId() As Long

    ReadOnly Property LckHoldingMasters() As ILockBoxHoldingMasters
    ReadOnly Property LockBoxHoldingMasterInfoViewList() As ILockBoxHoldingMasterInfoViewList

End Interface
End Namespace
