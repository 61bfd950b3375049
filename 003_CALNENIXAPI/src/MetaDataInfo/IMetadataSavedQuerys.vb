' Declares the indexed collection typed by IMetadataQueryView.SavedQuerys. Its Fill takes only a
' query name.
Namespace MetaDataInfo

Partial Public Interface IMetadataSavedQuerys
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataSavedQuery
    Function CreateNew() As IMetadataSavedQuery
    Function AddNew() As IMetadataSavedQuery
    Function Add(ByVal Item As IMetadataSavedQuery) As Integer
    Sub Remove(ByVal Item As IMetadataSavedQuery)
    Sub Fill(ByVal QueryName As String)

End Interface

End Namespace
