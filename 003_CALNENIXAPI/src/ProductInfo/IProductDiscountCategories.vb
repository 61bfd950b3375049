' Typed collection of IProductDiscountCategory; Fill takes organization, organization unit,
' discount category code and product id, which match four item properties, with the category code
' as a plain String.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductDiscountCategories
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductDiscountCategory

    Function CreateNew() As IProductDiscountCategory
    Function AddNew() As IProductDiscountCategory
    Function Add(ByVal Item As IProductDiscountCategory) As Integer

    Sub Remove(ByVal Item As IProductDiscountCategory)

    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal DiscountCategoryCode As String, ByVal ProductId As Long)
End Interface
End Namespace
