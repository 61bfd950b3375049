' Describes one field rule within a map and record type. It gives a field name with start and end
' positions, a map type and constant value, and the target table and column the field feeds.
Namespace LockBoxInfo
Public Interface ILockBoxMapDetail
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Foreign Key Properties "
    Property MapId() As String
    Property RecordTypeCode() As CALNENIX.API.Core.ICode
    Property RecordTypeCodeString() As String
    Property FieldName() As String
    ''' <summary>
    ''' Positions are plain Integers with no ordering enforced by the type. IsFieldPositionValid on
    ''' ILockBoxMapMaster is the check exposed for them.
    ''' </summary>
    Property StartPosition() As Integer
    Property EndPosition() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
#End Region

#Region " Child Properties "
#End Region

    Property MapTypeCode() As CALNENIX.API.Core.ICode
    Property MapTypeCodeString() As String
    Property ConstantValue() As String
    ''' <summary>
    ''' The target table and target column each come as an ICode with a String twin.
    ''' </summary>
    Property TargetTable() As CALNENIX.API.Core.ICode
    Property TargetTableString() As String
    Property TargetColumn() As CALNENIX.API.Core.ICode
    Property TargetColumnString() As String

End Interface
End Namespace
