' Declares one column of a query view, with its caption, data and control types, size, operator,
' case conversion, display and query order, list SQL, default value and saved query details.
Namespace MetaDataInfo
Partial Public Interface IMetadataQueryViewColumn
    Inherits CALNENIX.API.Core.IBusinessObject

    Property ViewName() As String
    Property ColumnName() As String
    Property ColumnCaption() As String
    Property DisplayRequiredFlag() As Boolean
    Property DatatypeCode() As CALNENIX.API.Core.ICode
    Property DatatypeCodeString() As String
    Property ControltypeCode() As CALNENIX.API.Core.ICode
    Property ControltypeCodeString() As String
    Property ColumnSize() As Integer
    Property OperatorCode() As CALNENIX.API.Core.ICode
    Property OperatorCodeString() As String
    Property ConvertCaseCode() As CALNENIX.API.Core.ICode
    Property ConvertCaseCodeString() As String
    ''' <summary>
    ''' DisplayOrder and QueryOrder are separate Integers, so a column can have different positions
    ''' in the display and in the query.
    ''' </summary>
    Property DisplayOrder() As Integer
    Property QueryOrder() As Integer
    Property ListSql() As String
    Property DefaultValue() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' SearchViewName and SearchViewColumn name another view and column as plain strings rather
    ''' than holding object references to them.
    ''' </summary>
    Property SearchViewName() As String
    Property SearchViewColumn() As String
    ReadOnly Property SavedQueryDetails() As IMetadataSavedQueryDetails


End Interface
End Namespace
