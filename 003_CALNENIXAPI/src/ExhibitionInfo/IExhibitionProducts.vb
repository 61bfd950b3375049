' Declares the collection contract for exhibition products. It has a default Integer indexer,
' CreateNew, AddNew, Add, Remove, and a Fill by a Long product identifier.
Imports CALNENIX.API.Core

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionProducts
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As IExhibitionProduct
        Function CreateNew() As IExhibitionProduct
        Function AddNew() As IExhibitionProduct
        Function Add(Item As IExhibitionProduct) As Integer
        Sub Remove(Item As IExhibitionProduct)
        Sub Fill(ProductId As Long)
#End Region

    End Interface
End Namespace
