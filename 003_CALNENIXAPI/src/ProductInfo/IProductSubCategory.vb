' Declares one product subcategory: two settable keys, a read-only description and code list, and
' audit fields that callers can read but not write.
Namespace ProductInfo
''' <summary>
''' Interface for the Product Sub Category Business Object.
''' </summary>
Public Interface IProductSubCategory
    Inherits CALNENIX.API.Core.IBusinessObject

    Property ProductCategoryId() As Int64

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Int64

    ''' <summary>
    ''' The list is typed ICodeList, while the selected ProductSubCategory below is a plain String.
    ''' </summary>
    ReadOnly Property ProductSubCategoryList() As CALNENIX.API.Core.ICodeList

    Property ProductSubCategory() As String

    ReadOnly Property ProductSubCategoryDescription() As String
End Interface
End Namespace
