' Declares the typed collection of IProductSEO items, with create, add and remove members and a
' Fill that takes only a ProductId.
Imports CALNENIX.API.Core

Namespace ProductInfo
    Public Interface IProductSEOList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductSEO
        Function CreateNew() As IProductSEO
        Function AddNew() As IProductSEO
        Function Add(ByVal Item As IProductSEO) As Integer
        Sub Remove(ByVal Item As IProductSEO)
        Sub Fill(ByVal ProductId As Long)

    End Interface
End Namespace
