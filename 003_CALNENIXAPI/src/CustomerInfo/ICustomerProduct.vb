' Declares one customer product record keyed by CustomerProductId. It holds customer keys, brand
' name, directory description, category and subcategory codes, and two default flags. It also has
' read-only audit fields and related exhibition booth products.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerProduct
        Inherits IBusinessObject

        Property CustomerProductId() As Long
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property ProductBrandName() As String
        Property DirectoryDescription() As String
        Property DefaultToShowsFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' The booth products are read-only and typed from the OrderInfo namespace.
        ''' </summary>
        ReadOnly Property OrderExhibitionBoothProducts() As CALNENIX.API.OrderInfo.IOrderExhibitionBoothProducts
        Property ProductCategoryCode As ICode
        Property ProductCategoryCodeString As String
        Property ProductCategorySubCode As ICode
        Property ProductCategorySubCodeString As String
        Property DefaultToAdvFlag() As Boolean
    End Interface
End Namespace
