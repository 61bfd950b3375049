' Declares the indexed collection of link table keys, loaded by Fill from subsystem, table and key
' column names. KeyColumnOrder is not one of the Fill parameters.
Imports CALNENIX.API.Core

Namespace MetaDataInfo

Partial Public Interface IMetadataLinktableKeys
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataLinktableKey
    Function CreateNew() As IMetadataLinktableKey
    Function AddNew() As IMetadataLinktableKey
    Function Add(ByVal Item As IMetadataLinktableKey) As Integer
    Sub Remove(ByVal Item As IMetadataLinktableKey)
    Sub Fill(ByVal Subsystem As String, ByVal TableName As String, ByVal KeyColumnName As String)

End Interface

End Namespace
