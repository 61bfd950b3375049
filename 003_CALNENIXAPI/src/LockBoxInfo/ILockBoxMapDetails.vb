' Collection contract for ILockBoxMapDetail rules, indexed by position and loaded by Fill.
Namespace LockBoxInfo
Public Interface ILockBoxMapDetails
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ILockBoxMapDetail
    Function CreateNew() As ILockBoxMapDetail
    Function AddNew() As ILockBoxMapDetail
    Function Add(ByVal Item As ILockBoxMapDetail) As Integer
    Sub Remove(ByVal Item As ILockBoxMapDetail)
    ''' <summary>
    ''' Fill passes the coded record type, target table and target column as Strings, so it takes
    ''' the String twins and not the ICode values.
    ''' </summary>
    Overloads Sub Fill(ByVal MapId As String, ByVal RecordTypeCode As String, ByVal TargetTable As String, ByVal FieldName As String, ByVal TargetColumn As String)

End Interface
End Namespace
