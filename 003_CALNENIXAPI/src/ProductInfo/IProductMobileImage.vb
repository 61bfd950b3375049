' Holds small and large bitmap images for a product as String properties, with read-only audit and
' concurrency values.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductMobileImage
    Inherits IBusinessObject

    Property ProductId As Long
    Property BitmapSmallImage As String
    Property BitmapLargeImage As String

    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long

End Interface
End Namespace
