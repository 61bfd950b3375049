' Collection contract for ILockBoxMap headers, indexed by position and loaded by Fill with an
' organization, unit and MapId.
Namespace LockBoxInfo
Public Interface ILockBoxMaps
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ILockBoxMap
    Function CreateNew() As ILockBoxMap
    Function AddNew() As ILockBoxMap
    Function Add(ByVal Item As ILockBoxMap) As Integer
    Sub Remove(ByVal Item As ILockBoxMap)
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MapId As String)

End Interface
End Namespace
