' Links a coupon code to a product within an organization and unit, with a link status as ICode
' plus String and a status date. Read-only members give audit values and the related IProduct and
' IOrderCoupon.
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo
Namespace ProductInfo
Public Interface IProductCoupon
    Inherits IBusinessObject

    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property ProductId As Long

    Property CouponCode As String
    Property LinkStatusCode As Core.ICode
    Property LinkStatusCodeString As String

    Property LinkStatusDate As Date

    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long

    ReadOnly Property Product As IProduct
    ReadOnly Property OrderCoupon As IOrderCoupon
End Interface
End Namespace
