' Typed collection of IProductDiscountDetail; Fill's argument is the detail's own Long
' ProductDiscountDetailId, not the String ProductDiscountId.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductDiscountDetails
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductDiscountDetail

    Function CreateNew() As IProductDiscountDetail
    Function AddNew() As IProductDiscountDetail
    Function Add(ByVal Item As IProductDiscountDetail) As Integer

    Sub Remove(ByVal Item As IProductDiscountDetail)

    Sub Fill(ByVal ProductDiscountDetailId As Long)

End Interface
End Namespace
