' Maps a bank's receipt type string, under a map and record type, to a coded receipt type, and
' offers a code list for choosing the target.
Imports CALNENIX.API.Core

Namespace LockBoxInfo
Public Interface ILockBoxMapReceiptType
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Foreign Key Properties "
    Property MapId() As String
    Property RecordTypeCode() As CALNENIX.API.Core.ICode
    Property RecordTypeCodeString() As String
    Property ReceiptTypeCode() As CALNENIX.API.Core.ICode
    Property ReceiptTypeCodeString() As String

    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long


#End Region

#Region " Child Properties "
#End Region
    ''' <summary>
    ''' BankReceiptType is a plain String and forms the last part of the Fill key in
    ''' ILockBoxMapReceiptTypes.
    ''' </summary>
    Property BankReceiptType() As String
    ReadOnly Property ReceiptTypeCodeList() As CALNENIX.API.Core.ICodeList

End Interface
End Namespace
