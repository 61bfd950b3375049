' Describes one discount rule and what it matches on. Its criteria are organization, products,
' product class, rate code and member product, along with customer, order method, market and
' purchasing group, a quantity range and a date range. The discount itself is a percentage or a
' flat amount. Read-only members expose audit values, detail lines, the discount customer, the
' member product, related orders and validity checks. Most coded criteria come as an ICode with a
' String twin.
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo


Imports CALNENIX.API.CustomerInfo
Namespace ProductInfo
Public Interface IProductDiscount
    Inherits IBusinessObject
    ''' <summary>
    ''' ProductDiscountId is a String, unlike most ids in these interfaces, and
    ''' IProductDiscountDetail exposes it without a setter.
    ''' </summary>
    Property ProductDiscountId As String
    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property Description As String
    Property ActiveFlag As Boolean
    Overloads Property ProductOrganizationUnitId As String
    Overloads Property ParentProduct As String
    Overloads Property ProductCode As String
    ''' <summary>
    ''' Rate Code at Master Discount Product
    ''' </summary>
    ''' <value></value>
    Overloads Property RateCode As Core.ICode
    Overloads Property RateCodeString As String
    Overloads Property ProductClassCode As Core.ICode
    Overloads Property ProductClassCodeString As String
    Property MemberParentProduct As String
    Property MemberProductCode As String
    Overloads Property MasterCustomerId As String
    Overloads Property SubCustomerId As Integer
    Overloads Property OrderMethodCode As Core.ICode
    Overloads Property OrderMethodCodeString As String
    ''' <summary>
    ''' QuantityFrom and QuantityTo are Long, while IProductDiscounts.CreateManualDiscount takes
    ''' them as Integer with a default of -1.
    ''' </summary>
    Property QuantityFrom As Long
    Property QuantityTo As Long

    Property EffectiveBeginDate As Date
    Property EffectiveEndDate As Date
    ''' <summary>
    ''' DiscountPercentage is Decimal, but the create methods on IProductDiscounts take it as
    ''' Double, so values pass through a floating-point type on the way in.
    ''' </summary>
    Property DiscountPercentage As Decimal
    Overloads Property ManualFlag As Boolean
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long

    ReadOnly Property Details As IProductDiscountDetails
    Overloads Property OrderLevelFlag As Boolean
    Overloads Property FlatAmountFlag As Boolean
    Property FlatDiscountAmount As Decimal
    Overloads Property ManualOverrideFlag As Boolean

    ReadOnly Property DiscountCustomer As ICustomer
    Overloads ReadOnly Property IsSubsystemValid As Boolean

    Overloads Property MemberOrganizationUnitId As Core.ICode
    Overloads Property MemberOrganizationUnitIdString As String
    Overloads Property RateStructure As Core.ICode
    Overloads Property RateStructureString As String
    Overloads ReadOnly Property IsMemberProductValid As Boolean
    Property MemberProductDescription As String
    ReadOnly Property Orders As IOrderDetails
    Overloads Property Subsystem As Core.ICode
    Overloads Property SubsystemString As String
    Property MarketCode As String
    Property DiscountCategoryCode As Core.ICode
    Property DiscountCategoryCodeString As String
    Property CustomerClassCode As Core.ICode
    Property CustomerClassCodeString As String
    Property CustomerStatusCode As Core.ICode
    Property CustomerStatusCodeString As String

    ReadOnly Property MemberProductInfo As IProduct
    Overloads Property PurchasingGroup As String
    Overloads Property PurchasingGroupBillShipCode As Core.ICode
    Overloads Property PurchasingGroupBillShipCodeString As String
    Overloads Property QuantityDiscountDisplayForOnlineCustomersFlag As Boolean


    ''' <summary>
    ''' Takes the manual state as an argument instead of reading ManualFlag, so the value passed may
    ''' differ from the stored property.
    ''' </summary>
    Sub SetReadOnlyPropertiesForManualDiscount(ByVal ManualFlag As Boolean)

End Interface
End Namespace
