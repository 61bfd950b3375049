' Read-only coupon row. It carries the coupon's original and target order lines, status and dates,
' together with its value rule, percent, amount, order scope, description, coupon value, and
' earned and consumed dates.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Cache

Namespace CustomerInfo

    Public Interface ICustomerCouponWithAmountView
        Inherits CALNENIX.API.Core.IBusinessObject

        ''' <summary>
        ''' CouponId and SubCustomerId are Strings here, while ICustomerCoupon types them as Long
        ''' and Integer, so matching the two needs conversion.
        ''' </summary>
        ReadOnly Property CouponId() As String
        ReadOnly Property CouponCode() As String
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As String
        ReadOnly Property OriginalOrderNumber() As String
        ReadOnly Property OriginalOrderLineNumber() As Decimal
        ReadOnly Property TargetOrderNumber() As String
        ReadOnly Property TargetOrderLineNumber() As Decimal
        ReadOnly Property StatusCode() As CALNENIX.API.Core.ICode
        ReadOnly Property StatusCodeString() As String
        ReadOnly Property StatusDate() As Date
        ReadOnly Property ExpirationDate() As Date
        ReadOnly Property ValueRuleCode() As CALNENIX.API.Core.ICode
        ReadOnly Property ValueRuleCodeString() As String
        ''' <summary>
        ''' ValuePercent and CouponValue are Strings, but ValueAmount is Decimal.
        ''' </summary>
        ReadOnly Property ValuePercent() As String
        ReadOnly Property ValueAmount() As Decimal
        ReadOnly Property OrderScopeRuleCode() As CALNENIX.API.Core.ICode
        ReadOnly Property OrderScopeRuleCodeString() As String
        ReadOnly Property Description() As String
        ReadOnly Property CouponValue() As String
        ReadOnly Property EarnedDate() As Date
        ReadOnly Property ConsumedDate() As Date

    End Interface

End Namespace
