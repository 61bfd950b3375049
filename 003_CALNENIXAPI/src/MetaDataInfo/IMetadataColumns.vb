' Declares the indexed collection of column metadata. Fill takes a table name, a column name and
' SubmittedFlag, the same three values that IMetadataColumn exposes.
Namespace MetaDataInfo

Partial Public Interface IMetadataColumns
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataColumn
    Function CreateNew() As IMetadataColumn
    Function AddNew() As IMetadataColumn
    Function Add(ByVal Item As IMetadataColumn) As Integer
    Sub Remove(ByVal Item As IMetadataColumn)
    Sub Fill(ByVal TableName As String, ByVal ColumnName As String, ByVal SubmittedFlag As Boolean)

End Interface

End Namespace
