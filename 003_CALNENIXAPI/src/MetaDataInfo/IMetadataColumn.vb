' Declares the metadata of one table column: caption, data type, size and precision, control type,
' list SQL, display order and flags, plus read-only audit values.
Namespace MetaDataInfo

Partial Public Interface IMetadataColumn
    Inherits CALNENIX.API.Core.IBusinessObject

    Property TableName() As String
    Property ColumnName() As String
    Property ColumnCaption() As String
    Property SystemFlag() As Boolean
    Property DatatypeCode() As CALNENIX.API.Core.ICode
    Property DatatypeCodeString() As String
    ''' <summary>
    ''' ColumnSize and ColumnPrecision are separate Integers, matching the old and new size and
    ''' precision pairs kept in IMetadataDbChangeHistory.
    ''' </summary>
    Property ColumnSize() As Integer
    Property ColumnPrecision() As Integer
    Property RequiredFlag() As Boolean
    Property ControltypeCode() As CALNENIX.API.Core.ICode
    Property ControltypeCodeString() As String
    Property ListSql() As String
    Property DisplayOrder() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    Property SubmittedFlag() As Boolean
    Property PkFlag() As Boolean
    Property ApiName() As String


End Interface

End Namespace
