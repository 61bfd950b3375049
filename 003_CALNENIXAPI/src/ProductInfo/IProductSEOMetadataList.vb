' Declares the typed collection of IProductSEOMetadata pairs. Fill takes a ProductId and a Name,
' matching the item's properties of the same names.
Imports CALNENIX.API.Core

Namespace ProductInfo
    Public Interface IProductSEOMetadataList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductSEOMetadata
        Function CreateNew() As IProductSEOMetadata
        Function AddNew() As IProductSEOMetadata
        Function Add(ByVal Item As IProductSEOMetadata) As Integer
        Sub Remove(ByVal Item As IProductSEOMetadata)
        Sub Fill(ByVal ProductId As Long, ByVal Name As String)

    End Interface

End Namespace
