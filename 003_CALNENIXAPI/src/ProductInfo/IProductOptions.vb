' Typed collection of IProductOption; Fill takes a ProductOptionId as Decimal, which matches the
' item's own id type.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductOptions
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductOption
    Function CreateNew() As IProductOption
    Function AddNew() As IProductOption
    Function Add(ByVal Item As IProductOption) As Integer
    Sub Remove(ByVal Item As IProductOption)
    Sub Fill(ByVal ProductOptionId As Decimal)
End Interface
End Namespace
