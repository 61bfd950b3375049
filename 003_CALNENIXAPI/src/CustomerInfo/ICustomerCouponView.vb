' Read-only display row for a customer coupon. Description, status, amount, percentage and
' instructions are all Strings. It also has scope rule and product type code pairs, product and
' subsystem details, the customer, the target order line and the expiration date.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Cache

Namespace CustomerInfo

    Public Interface ICustomerCouponView
        Inherits CALNENIX.API.Core.IBusinessObject

        ReadOnly Property CouponCode() As String
        ReadOnly Property Description() As String
        ReadOnly Property Status() As String
        ''' <summary>
        ''' Amount and Percentage are Strings, so any arithmetic on them needs a parse first.
        ''' </summary>
        ReadOnly Property Amount() As String
        ReadOnly Property Percentage() As String
        ReadOnly Property Instructions() As String
        ReadOnly Property CouponScopeRuleCode() As CALNENIX.API.Core.ICode
        ReadOnly Property CouponScopeRuleCodeString() As String
        ReadOnly Property Subsystem() As String
        ReadOnly Property ParentProduct() As String
        ReadOnly Property ProductCode() As String
        ReadOnly Property ProductType() As CALNENIX.API.Core.ICode
        ReadOnly Property ProductTypeString() As String
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property TargetOrderNumber() As String
        ReadOnly Property TargetLineNumber() As String
        ReadOnly Property ExpirationDate() As Date

    End Interface

End Namespace
