' Declares one key column of a link table, naming the subsystem, table and column. KeyColumnOrder
' gives the column's position among the keys as an Integer.
Imports CALNENIX.API.Core

Namespace MetaDataInfo

Partial Public Interface IMetadataLinktableKey
    Inherits CALNENIX.API.Core.IBusinessObject

    Property Subsystem() As String
    Property TableName() As String
    Property KeyColumnName() As String
    Property KeyColumnOrder() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long

End Interface

End Namespace
