' Typed collection of IProductCoupon; Fill takes organization, organization unit, coupon code and
' product id, one argument for each of four matching item properties.
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo
Namespace ProductInfo
Public Interface IProductCoupons
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductCoupon

    Function CreateNew() As IProductCoupon
    Function AddNew() As IProductCoupon
    Function Add(ByVal Item As IProductCoupon) As Integer

    Sub Remove(ByVal Item As IProductCoupon)

    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CouponCode As String, ByVal ProductId As Long)

End Interface
End Namespace
