' Describes one record type within a map: an identifier at a start and end position, validity and
' complex-file flags, the field details and receipt-type mappings beneath it, and a link back to
' the owning map. Its three Boolean functions check field mapping completeness, field positions
' and overall setup.
Imports CALNENIX.API.Core

Namespace LockBoxInfo
Public Interface ILockBoxMapMaster
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Foreign Key Properties "
    Property MapId() As String
    Property RecordTypeCode() As CALNENIX.API.Core.ICode
    Property RecordTypeCodeString() As String
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property Identifier() As String
    Property StartPosition() As Integer
    Property EndPosition() As Integer
    Property ValidFlag() As Boolean
    Property ComplexFileFlag() As Boolean

#End Region

#Region " Child Properties "
    ReadOnly Property Details() As ILockBoxMapDetails
#End Region

    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' ReceiptTypes and LckMapReceiptTypes both return ILockBoxMapReceiptTypes.
    ''' </summary>
    ReadOnly Property ReceiptTypes() As ILockBoxMapReceiptTypes

#Region "Methods"
    ''' <summary>
    ''' These two members are read-only properties even though they sit in the Methods region.
    ''' </summary>
    ReadOnly Property LckMapInfo() As ILockBoxMap
    ReadOnly Property LckMapReceiptTypes() As ILockBoxMapReceiptTypes
#End Region

    Function IsFieldMappingComplete() As Boolean
    Function IsFieldPositionValid() As Boolean
    Function ValidateSetup() As Boolean

End Interface
End Namespace
