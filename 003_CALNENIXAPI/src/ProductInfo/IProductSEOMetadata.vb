' Declares one name and content pair attached to a product, the item type of the Metadata list on
' IProductSEO, with read-only audit stamps.
Imports CALNENIX.API.Core

Namespace ProductInfo
    Public Interface IProductSEOMetadata
        Inherits IBusinessObject

        Property ProductId As Long
        Property Name As String
        Property Content As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As String

    End Interface

End Namespace
