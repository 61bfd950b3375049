' One keyword string attached to a product, with its own Long ProductKeywordId and read-only audit
' and concurrency values.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductKeyword
    Inherits IBusinessObject
    Property ProductKeywordId As Long
    Property ProductId As Long
    Property Keyword As String

    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
End Interface
End Namespace
