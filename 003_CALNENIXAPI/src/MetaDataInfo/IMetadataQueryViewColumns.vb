' Declares the indexed collection typed by IMetadataQueryView.Columns. Its Fill takes a view name
' and a column name, both Strings.
Namespace MetaDataInfo

Partial Public Interface IMetadataQueryViewColumns
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataQueryViewColumn
    Function CreateNew() As IMetadataQueryViewColumn
    Function AddNew() As IMetadataQueryViewColumn
    Function Add(ByVal Item As IMetadataQueryViewColumn) As Integer
    Sub Remove(ByVal Item As IMetadataQueryViewColumn)
    Sub Fill(ByVal ViewName As String, ByVal ColumnName As String)

End Interface

End Namespace
