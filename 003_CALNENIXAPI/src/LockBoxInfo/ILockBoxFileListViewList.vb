' Collection contract for ILockBoxFileListView entries, indexed by position and loaded by Fill
' with an organization, unit and file ID.
Namespace LockBoxInfo
Public Interface ILockBoxFileListViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ILockBoxFileListView
    Function CreateNew() As ILockBoxFileListView
    Function AddNew() As ILockBoxFileListView
    Function Add(ByVal Item As ILockBoxFileListView) As Integer
    Sub Remove(ByVal Item As ILockBoxFileListView)
    ''' <summary>
    ''' FileId is a Long, matching the element's FileId property.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal FileId As Long)

End Interface
End Namespace
