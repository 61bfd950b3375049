' Collection contract for ILockBoxMapMaster records, indexed by position and loaded by Fill with a
' MapId and a record type code String.
Namespace LockBoxInfo
Public Interface ILockBoxMapMasters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ILockBoxMapMaster
    Function CreateNew() As ILockBoxMapMaster
    Function AddNew() As ILockBoxMapMaster
    Function Add(ByVal Item As ILockBoxMapMaster) As Integer
    Sub Remove(ByVal Item As ILockBoxMapMaster)
    Overloads Sub Fill(ByVal MapId As String, ByVal RecordTypeCode As String)

End Interface
End Namespace
