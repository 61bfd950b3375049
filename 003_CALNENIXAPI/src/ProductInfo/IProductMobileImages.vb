' Typed collection of IProductMobileImage; Fill takes a single ProductId, which matches the one id
' each item carries.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductMobileImages
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductMobileImage

    Function CreateNew() As IProductMobileImage
    Function AddNew() As IProductMobileImage
    Function Add(ByVal Item As IProductMobileImage) As Integer

    Sub Remove(ByVal Item As IProductMobileImage)

    Sub Fill(ByVal ProductId As Long)
End Interface
End Namespace
