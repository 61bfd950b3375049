' One coupon held by a customer within an organization unit. It ties an original order line to a
' target order line and carries a status code pair, status and expiration dates, and read-only
' audit fields. The related order details are exposed read-only as IOrderDetails.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Cache
Imports CALNENIX.API.OrderInfo

Namespace CustomerInfo

    Public Interface ICustomerCoupon

        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property CouponId() As Long
        Property CouponCode() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property OriginalOrderNumber() As String
        ''' <summary>
        ''' Order line numbers are Decimal here, while ICustomerCouponView exposes its target line
        ''' number as a String.
        ''' </summary>
        Property OriginalOrderLineNumber() As Decimal
        Property TargetOrderNumber() As String
        Property TargetOrderLineNumber() As Decimal
        Property StatusCode() As CALNENIX.API.Core.ICode
        Property StatusCodeString() As String
        Property StatusDate() As Date
        Property ExpirationDate() As Date
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property Orders() As IOrderDetails

    End Interface

End Namespace
