' Declares the indexed collection of link tables. Fill takes a subsystem and a table name, the two
' editable properties of IMetadataLinktable.
Imports CALNENIX.API.Core

Namespace MetaDataInfo

Partial Public Interface IMetadataLinktables
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMetadataLinktable
    Function CreateNew() As IMetadataLinktable
    Function AddNew() As IMetadataLinktable
    Function Add(ByVal Item As IMetadataLinktable) As Integer
    Sub Remove(ByVal Item As IMetadataLinktable)
    Sub Fill(ByVal Subsystem As String, ByVal TableName As String)

End Interface

End Namespace
