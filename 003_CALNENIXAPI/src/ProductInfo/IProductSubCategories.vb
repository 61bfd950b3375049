' Typed list of product subcategories over IBusinessObjectCollection, with typed Item, create, add
' and remove members and a two-key Fill.
Namespace ProductInfo
''' <summary>
''' Interface for the Product Sub Category Business Object list.
''' </summary>
Public Interface IProductSubCategories
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductSubCategory

    Function CreateNew() As IProductSubCategory

    Function AddNew() As IProductSubCategory

    Function Add(ByVal Item As IProductSubCategory) As Integer

    Shadows Sub Remove(ByVal Item As IProductSubCategory)

    ''' <summary>
    ''' The category id and subcategory code are separate keys, matching the item's
    ''' ProductCategoryId and ProductSubCategory.
    ''' </summary>
    Sub Fill(ByVal ProductCategoryId As Int64, ByVal ProductSubCategory As String)

End Interface
End Namespace
