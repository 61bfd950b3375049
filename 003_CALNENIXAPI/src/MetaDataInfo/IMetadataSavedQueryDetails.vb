' Declares the indexed collection typed by both IMetadataSavedQuery.Details and
' IMetadataQueryViewColumn.SavedQueryDetails. Its Fill takes query, view and column names.
Namespace MetaDataInfo

Partial Public Interface IMetadataSavedQueryDetails
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataSavedQueryDetail
    Function CreateNew() As IMetadataSavedQueryDetail
    Function AddNew() As IMetadataSavedQueryDetail
    Function Add(ByVal Item As IMetadataSavedQueryDetail) As Integer
    Sub Remove(ByVal Item As IMetadataSavedQueryDetail)
    Sub Fill(ByVal QueryName As String, ByVal ViewName As String, ByVal ColumnName As String)

End Interface

End Namespace
