' Typed collection of IProductDiscount, with a Fill that takes discount id, organization and unit,
' plus two methods that create new discounts.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductDiscounts
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductDiscount

    Function CreateNew() As IProductDiscount
    Function AddNew() As IProductDiscount
    Function Add(ByVal Item As IProductDiscount) As Integer

    Sub Remove(ByVal Item As IProductDiscount)

    Sub Fill(ByVal ProductDiscountId As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)

    ''' <summary>
    ''' Only DiscountPercentage is required. The object criteria default to Nothing when omitted,
    ''' and DiscountAmount defaults to 0.
    ''' </summary>
    Sub CreateAutomaticDiscount(ByVal DiscountPercentage As Double, Optional ByVal DiscountAmount As Double = 0, Optional ByVal Products() As IProduct = Nothing, Optional ByVal RateStructure As IRateStructure = Nothing, Optional ByVal RateCode As Core.ICode = Nothing, Optional ByVal ProductClass As Core.ICode = Nothing, Optional ByVal PurchasingGroup As OrderInfo.IOrderPurchasingGroup = Nothing, Optional ByVal Customer As CustomerInfo.ICustomer = Nothing, Optional ByVal MarketCode As String = "", Optional ByVal SalesMethod As String = "")

    ''' <summary>
    ''' QuantityFrom and QuantityTo are -1 when omitted and are Integer, narrower than the Long
    ''' properties on IProductDiscount.
    ''' </summary>
    Sub CreateManualDiscount(ByVal DiscountPercentage As Double, Optional ByVal DiscountAmount As Double = 0, Optional ByVal QuantityFrom As Integer = -1, Optional ByVal QuantityTo As Integer = -1)


End Interface
End Namespace
