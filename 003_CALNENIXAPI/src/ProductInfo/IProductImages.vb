' Typed collection of IProductImage; Fill takes a product id and a resource id, the two Long ids
' on each item.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductImages
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductImage

    Function CreateNew() As IProductImage
    Function AddNew() As IProductImage
    Function Add(ByVal Item As IProductImage) As Integer

    Sub Remove(ByVal Item As IProductImage)

    Sub Fill(ByVal ProductId As Long, ByVal ResourceId As Long)
End Interface
End Namespace
