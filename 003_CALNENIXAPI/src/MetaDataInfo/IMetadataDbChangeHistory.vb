' Declares one recorded change to a table column, holding the column's type, size, precision and
' required setting both before and after the change.
Namespace MetaDataInfo

Partial Public Interface IMetadataDbChangeHistory
    Inherits CALNENIX.API.Core.IBusinessObject

    Property MetadataDbChangeHistoryId() As Long
    Property TableName() As String
    Property ColumnName() As String
    Property OldColumnType() As String
    Property OldColumnSize() As Integer
    Property OldColumnPrecision() As Integer
    ''' <summary>
    ''' The required settings are Strings here, while IMetadataColumn.RequiredFlag is a Boolean.
    ''' </summary>
    Property OldColumnRequired() As String
    Property NewColumnType() As String
    Property NewColumnSize() As Integer
    Property NewColumnPrecision() As Integer
    Property NewColumnRequired() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long

End Interface

End Namespace
