Imports CALNENIX.API.Core

Namespace MetaDataInfo

Partial Public Interface IMetadataLinktable
    Inherits CALNENIX.API.Core.IBusinessObject

    ''' <summary>
    ''' Subsystem and TableName are the two values IMetadataLinktables.Fill takes. Keys and Tables
    ''' are exposed for this pair.
    ''' </summary>
    Property Subsystem() As String
    Property TableName() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long

    ' Retrieves the keys for the table.
    ReadOnly Property Keys() As IMetadataLinktableKeys
    ' Retrieves the tables that may be linked to the table.
    ReadOnly Property Tables() As IMetadataTables

End Interface

End Namespace
