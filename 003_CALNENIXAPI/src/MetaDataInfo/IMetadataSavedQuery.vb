' Declares one saved query on a view. It holds a description, generated SQL text, a category code
' and two further name strings, plus its per-column details and read-only audit values.
Namespace MetaDataInfo

Partial Public Interface IMetadataSavedQuery
    Inherits CALNENIX.API.Core.IBusinessObject

    Property QueryName() As String
    Property ViewName() As String
    Property Description() As String
    Property GeneratedSql() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long

    ' Collection of details for a specific view column.
    ReadOnly Property Details() As IMetadataSavedQueryDetails

    Property QueryCategoryCode() As String
    Property BOQueryName() As String
    Property BOParentFolder() As String

End Interface

End Namespace
