' Declares one field mapping in an accounts-receivable interface file layout and its typed
' collection. Each detail places a data field by FieldOrder and by fixed start and end positions
' or a database column slice. It carries alignment, date and numeric formats and points back to
' its IARInterfaceMapMaster. Fill selects mappings by organization, unit, setup code, record type
' code and data field name.
Imports CALNENIX.API.Core

Namespace AccountingInfo
Public Interface IARInterfaceMapDetail
    Inherits IBusinessObject

    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property DataFieldName As String
    Property FieldOrder As Long
    Property FixedStartPosition As Long
    Property FixedEndPosition As Long
    Property FixedFormatAlignmentCode As ICode
    Property FixedFormatAlignmentCodeString As String
    Property DbColumnName As String
    Property GroupingOrder As Long
    Property FixedValue As String
    Property ParameterCode As ICode
    Property ParameterCodeString As String
    Property DbColumnStartPosition As Long
    Property DbColumnLength As Long
    Property DateFormatCode As ICode
    Property DateFormatCodeString As String
    Property NumericFormatCode As ICode
    Property NumericFormatCodeString As String
    Property AddDelimiterFlag As Boolean
    ReadOnly Property AddedOn As Date
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    Property FieldTypeCode As ICode
    Property FieldTypeCodeString As String
    Property AllCharactersFlag As Boolean
    Property SetupCode As String
    Property RecordTypeCode As ICode
    Property RecordTypeCodeString As String
    ReadOnly Property Master As IARInterfaceMapMaster
    ''' <summary>
    ''' Omitting ChangeSortNumber passes -1. Visual Basic compiles optional defaults into each call
    ''' site, so changing the default requires recompiling the callers.
    ''' </summary>
    Overloads Sub MoveSortOrderDown(Optional ChangeSortNumber As Integer = -1)
    Overloads Sub MoveSortOrderUp(Optional ChangeSortNumber As Integer = -1)

End Interface

Public Interface IARInterfaceMapDetails
    Inherits IBusinessObjectCollection


    Default ReadOnly Property Item(nIndex As Integer) As IARInterfaceMapDetail
    Function CreateNew() As IARInterfaceMapDetail
    Function AddNew() As IARInterfaceMapDetail
    Function Add(Item As IARInterfaceMapDetail) As Integer
    Sub Remove(Item As IARInterfaceMapDetail)

    ''' <summary>
    ''' RecordTypeCode is a String here, while the item exposes it as an ICode plus
    ''' RecordTypeCodeString.
    ''' </summary>
    Sub Fill(OrganizationId As String,
             OrganizationUnitId As String,
             SetupCode As String,
             RecordTypeCode As String,
             DataFieldName As String)

End Interface
End Namespace
