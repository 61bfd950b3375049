' Declares the metadata of one table: its description and flags, its columns and forms, and a link
' subsystem and table. It also declares parameterless members for creating columns, synchronizing,
' submitting, and checking for pending table and column changes.
Namespace MetaDataInfo

Partial Public Interface IMetadataTable
    Inherits CALNENIX.API.Core.IBusinessObject

    Property TableName() As String
    Property TableDescription() As String
    Property SystemFlag() As Boolean
    Property OneToManyFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property Columns() As IMetadataColumns
    Property SubmittedFlag() As Boolean
    ''' <summary>
    ''' LinkSubsystem and LinkTableName are ICode values with String twins, matching the Subsystem
    ''' and TableName pair on IMetadataLinktable.
    ''' </summary>
    Property LinkSubsystem() As CALNENIX.API.Core.ICode
    Property LinkSubsystemString() As String
    Property LinkTableName() As CALNENIX.API.Core.ICode
    Property LinkTableNameString() As String

    ReadOnly Property Forms() As IMetadataForms

    Sub CreateSystemColumns()
    Sub CreateReferenceColumns()
    Sub Synchronize()
    ''' <summary>
    ''' There are six Has functions, all returning Boolean with no arguments. Three concern the
    ''' table itself and three concern its columns.
    ''' </summary>
    Function HasToBeCreated() As Boolean
    Function HasToBeDropped() As Boolean
    Function HasToBeAltered() As Boolean
    Function HasColumnsToBeAdded() As Boolean
    Function HasColumnsToBeDropped() As Boolean
    Function HasColumnsToBeModified() As Boolean
    Sub Submit()

End Interface

End Namespace
