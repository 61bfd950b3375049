' Declares the indexed collection of column change history rows. Its Fill takes a single Long id
' rather than table and column names.
Namespace MetaDataInfo

Partial Public Interface IMetadataDbChangeHistories
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataDbChangeHistory
    Function CreateNew() As IMetadataDbChangeHistory
    Function AddNew() As IMetadataDbChangeHistory
    Function Add(ByVal Item As IMetadataDbChangeHistory) As Integer
    Sub Remove(ByVal Item As IMetadataDbChangeHistory)
    Sub Fill(ByVal MetadataDbChangeHistoryId As Long)

End Interface

End Namespace
