Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace OrderInfo

    ''' <summary>
    ''' Editable coupon record, keyed by OrganizationId, OrganizationUnitId and CouponCode, the same
    ''' three values IOrderCoupons.Fill takes. The audit stamps and ConcurrencyId are read-only, so
    ''' callers cannot set them. CouponAmount and LineItemTotal are Double and CouponUsed is Long,
    ''' while ValuePercent and ValueAmount are Decimal. Under Option Strict, moving a value from
    ''' Double to Decimal needs an explicit conversion.
    ''' </summary>
    Public Interface IOrderCoupon
        Inherits IBusinessObject

        ''' <summary>
        ''' Unique identifier of an organization
        ''' </summary>
        Property OrganizationId As String
        ''' <summary>
        ''' Unique identifier of an organization unit
        ''' </summary>
        Property OrganizationUnitId As String
        ''' <summary>
        ''' Unique identifier of a coupon
        ''' </summary>
        Property CouponCode As String
        ''' <summary>
        ''' Description of the coupon
        ''' </summary>
        Property Description As String
        ''' <summary>
        ''' The status of the coupon
        ''' </summary>
        Property StatusCode As ICode
        ''' <summary>
        ''' Description of the STATUS_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property StatusCodeString As String
        ''' <summary>
        ''' Date status was last changed
        ''' </summary>
        Property StatusDate As Date
        ''' <summary>
        ''' The type of the coupon
        ''' </summary>
        Property CouponTypeCode As ICode
        ''' <summary>
        ''' Description of the COUPON_TYPE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property CouponTypeCodeString As String
        ''' <summary>
        ''' Member only coupon flag
        ''' </summary>
        Property MembersOnlyFlag As Boolean
        ''' <summary>
        ''' Coupon effective date
        ''' </summary>
        Property EffectiveBeginDate As Date
        ''' <summary>
        ''' Coupon end date
        ''' </summary>
        Property EffectiveEndDate As Date
        ''' <summary>
        ''' Coupon expiration rule
        ''' </summary>
        Property ExpirationRuleCode As ICode
        ''' <summary>
        ''' Description of the EXPIRATION_RULE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property ExpirationRuleCodeString As String
        ''' <summary>
        ''' Coupon expiration number in days
        ''' </summary>
        Property ExpirationNumber As Decimal
        ''' <summary>
        ''' Customer coupon expiration date
        ''' </summary>
        Property CustomerExpirationDate As Date
        ''' <summary>
        ''' Coupon scope rule
        ''' </summary>
        Property CouponScopeRuleCode As ICode
        ''' <summary>
        ''' Description of the COUPON_SCOPE_RULE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property CouponScopeRuleCodeString As String
        ''' <summary>
        ''' Parent product identifier
        ''' </summary>
        Property ParentProduct As String
        ''' <summary>
        ''' Product identifier
        ''' </summary>
        Property ProductCode As String
        ''' <summary>
        ''' Coupon product type
        ''' </summary>
        Property ProductType As ICode
        ''' <summary>
        ''' Description of the PRODUCT_TYPE valid value. This is a join field from other tables.
        ''' </summary>
        Property ProductTypeString As String
        ''' <summary>
        ''' Value rule code
        ''' </summary>
        Property ValueRuleCode As ICode
        ''' <summary>
        ''' Description of the VALUE_RULE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property ValueRuleCodeString As String
        ''' <summary>
        ''' Coupon percent amount
        ''' </summary>
        Property ValuePercent As Decimal
        ''' <summary>
        ''' Coupon dollar amount
        ''' </summary>
        Property ValueAmount As Decimal
        ''' <summary>
        ''' Order scope rule code
        ''' </summary>
        Property OrderScopeRuleCode As ICode
        ''' <summary>
        ''' Description of the ORDER_SCOPE_RULE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property OrderScopeRuleCodeString As String
        ''' <summary>
        ''' Combine with discounts flag
        ''' </summary>
        Property CombineWithDiscountsFlag As Boolean
        ''' <summary>
        ''' Coupon instructions
        ''' </summary>
        Property Instructions As String
        ''' <summary>
        ''' Name of the person whose user security information indicates that they added the order header.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ''' <summary>
        ''' Date on which the order header was added.
        ''' </summary>
        ReadOnly Property AddedOn As Date
        ''' <summary>
        ''' Name of the person whose user security information indicates that they last changed the order header.
        ''' </summary>
        ReadOnly Property ChangedBy As String
        ''' <summary>
        ''' Date on which the order header was most recently changed.
        ''' </summary>
        ReadOnly Property ChangedOn As Date
        ''' <summary>
        ''' Reference to the concurrency control column
        ''' </summary>
        ReadOnly Property ConcurrencyId As Long

        ''' <summary>
        ''' Collection of order details with the same product
        ''' </summary>
        ReadOnly Property Orders As OrderInfo.IOrderDetails
        ''' <summary>
        ''' extend Object used by to try to boost performance
        ''' </summary>
        ReadOnly Property CustomerCoupons As CALNENIX.API.CustomerInfo.ICustomerCoupons
        ''' <summary>
        ''' To check whether the coupon is alloted to any customers
        ''' </summary>
        ReadOnly Property IsCouponAllotedToCustomer As Boolean
        ''' <summary>
        ''' To check whether the coupon is used in any orders
        ''' </summary>
        ReadOnly Property IsOrderExistsForCoupon As Boolean
        ''' <summary>
        ''' extend Object used by to try to boost performance
        ''' </summary>
        ReadOnly Property ProductCoupons As ProductInfo.IProductCoupons

        ''' <summary>
        ''' Sub system identifies the area that is using the product
        ''' </summary>
        Property Subsystem As ICode

        ''' <summary>
        ''' Description of the SUBSYSTEM valid value. This is a join field from other tables.
        ''' </summary>
        Property SubsystemString As String

        ''' <summary>
        ''' Result object for getting discount account information from G/L Account Table
        ''' </summary>
        ReadOnly Property DiscountAccountInfo As GeneralLedgerInfo.IGLAccountMasters
        ''' <summary>
        ''' Unique identifier of a discount account
        ''' </summary>
        Property DiscountAccount As String

        ''' <summary>
        ''' Coupon used
        ''' </summary>
        Property CouponUsed As Long
        ''' <summary>
        ''' Coupon amount
        ''' </summary>
        Property CouponAmount As Double
        ''' <summary>
        ''' Line Item total
        ''' </summary>
        Property LineItemTotal As Double

        ''' <summary>
        ''' Property to show whether Product Code field should be readonly
        ''' </summary>
        ReadOnly Property IsProductCodeReadonly As Boolean
        ''' <summary>
        ''' Property to show whether Parent Product field should be readonly
        ''' </summary>
        ReadOnly Property IsParentProductReadonly As Boolean

        ''' <summary>
        ''' List to get the data for value rule code
        ''' </summary>
        ReadOnly Property ValueRuleCodeList As ICodeList
        ''' <summary>
        ''' Gets or sets whether product delivery can be free of charge (true) or not (false).
        ''' </summary>
        Property QualifiesForFreeShippingFlag As Boolean
        ''' <summary>
        ''' Gets or sets the unique identifier of an entity that provides free shipping.
        ''' </summary>
        Property FreeShippingId As String
        ''' <summary>
        ''' Gets the result object for the entire shipping information
        ''' </summary>
        ReadOnly Property FreeShippingInfo As IOrderFreeShipping

        ''' <summary>
        ''' Holds the Deferred Discount Account value.
        ''' </summary>
        Property DeferredDiscountAccount As String

        ''' <summary>
        ''' Gets the result object for the entire deferred discount account.
        ''' </summary>
        ReadOnly Property DeferredDiscountAccountInfo As GeneralLedgerInfo.IGLAccountMaster
    End Interface

    ''' <summary>
    ''' Read-only projection of a coupon. Most code members carry both a CodeString and a
    ''' Description member. Subsystem here is a plain String, not the ICode used on IOrderCoupon, so
    ''' code reading one cannot be reused on the other unchanged. It has no audit stamps,
    ''' ConcurrencyId or child collections, so a view does not carry the key needed for a
    ''' concurrency-checked change.
    ''' </summary>
    Public Interface IOrderCouponView
        Inherits IBusinessObject

        ''' <summary>
        ''' Unique identifier of an organization
        ''' </summary>
        ReadOnly Property OrganizationId As String
        ''' <summary>
        ''' Unique identifier of an organization unit
        ''' </summary>
        ReadOnly Property OrganizationUnitId As String
        ''' <summary>
        ''' Unique identifier of a coupon
        ''' </summary>
        ReadOnly Property CouponCode As String
        ''' <summary>
        ''' Description of the coupon
        ''' </summary>
        ReadOnly Property Description As String
        ''' <summary>
        ''' The status of the coupon
        ''' </summary>
        ReadOnly Property StatusCode As ICode
        ''' <summary>
        ''' Description of the STATUS_CODE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property StatusCodeString As String
        ''' <summary>
        ''' Description of the STATUS_CODE valid value
        ''' </summary>
        ReadOnly Property StatusDescription As String
        ''' <summary>
        ''' Gets the date on which the status last changed.
        ''' </summary>
        ReadOnly Property StatusDate As Date
        ''' <summary>
        ''' The type of the coupon
        ''' </summary>
        ReadOnly Property CouponTypeCode As ICode
        ''' <summary>
        ''' Description of the COUPON_TYPE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property CouponTypeCodeString As String
        ''' <summary>
        ''' Description of the COUPON_TYPE_CODE
        ''' </summary>
        ReadOnly Property CouponTypeDescription As String
        ''' <summary>
        ''' Member only coupon flag
        ''' </summary>
        ReadOnly Property MembersOnlyFlag As Boolean
        ''' <summary>
        ''' Coupon effective date
        ''' </summary>
        ReadOnly Property EffectiveBeginDate As Date
        ''' <summary>
        ''' Coupon end date
        ''' </summary>
        ReadOnly Property EffectiveEndDate As Date
        ''' <summary>
        ''' Coupon expiration rule
        ''' </summary>
        ReadOnly Property ExpirationRuleCode As ICode
        ''' <summary>
        ''' Description of the EXPIRATION_RULE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property ExpirationRuleCodeString As String
        ''' <summary>
        ''' Description of the EXPIRATION_RULE_CODE
        ''' </summary>
        ReadOnly Property ExpirationRuleDescription As String
        ''' <summary>
        ''' Coupon expiration number in days
        ''' </summary>
        ReadOnly Property ExpirationNumber As Decimal
        ''' <summary>
        ''' Customer coupon expiration date
        ''' </summary>
        ReadOnly Property CustomerExpirationDate As Date
        ''' <summary>
        ''' Coupon scope rule
        ''' </summary>
        ReadOnly Property CouponScopeRuleCode As ICode
        ''' <summary>
        ''' Description of the COUPON_SCOPE_RULE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property CouponScopeRuleCodeString As String
        ''' <summary>
        ''' Description of the COUPON_SCOPE_RULE_CODE
        ''' </summary>
        ReadOnly Property CouponScopeRuleDescription As String
        ''' <summary>
        ''' Sub system identifier
        ''' </summary>
        ReadOnly Property Subsystem As String
        ''' <summary>
        ''' Parent product identifier
        ''' </summary>
        ReadOnly Property ParentProduct As String
        ''' <summary>
        ''' Product identifier
        ''' </summary>
        ReadOnly Property ProductCode As String
        ''' <summary>
        ''' Coupon product type
        ''' </summary>
        ReadOnly Property ProductType As ICode
        ''' <summary>
        ''' Description of the PRODUCT_TYPE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property ProductTypeString As String
        ''' <summary>
        ''' Value rule code
        ''' </summary>
        ReadOnly Property ValueRuleCode As ICode
        ''' <summary>
        ''' Description of the VALUE_RULE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property ValueRuleCodeString As String
        ''' <summary>
        ''' Description of the VALUE_RULE_CODE
        ''' </summary>
        ReadOnly Property ValueRuleDescription As String
        ''' <summary>
        ''' Coupon percent amount
        ''' </summary>
        ReadOnly Property ValuePercent As Decimal
        ''' <summary>
        ''' Coupon dollar amount
        ''' </summary>
        ReadOnly Property ValueAmount As Decimal
        ''' <summary>
        ''' Order scope rule code
        ''' </summary>
        ReadOnly Property OrderScopeRuleCode As ICode
        ''' <summary>
        ''' Description of the ORDER_SCOPE_RULE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property OrderScopeRuleCodeString As String
        ''' <summary>
        ''' Description of the ORDER_SCOPE_RULE_CODE
        ''' </summary>
        ReadOnly Property OrderScopeRuleDescription As String
        ''' <summary>
        ''' Discount account
        ''' </summary>
        ReadOnly Property DiscountAccount As String
        ''' <summary>
        ''' Combine with discounts flag
        ''' </summary>
        ReadOnly Property CombineWithDiscountsFlag As Boolean
        ''' <summary>
        ''' Coupon instructions
        ''' </summary>
        ReadOnly Property Instructions As String
    End Interface

    ''' <summary>
    ''' Typed collection of coupon views. It declares no Fill, so it is populated through Add or
    ''' AddNew, or by whatever returns it already filled.
    ''' </summary>
    Public Interface IOrderCouponViewList
        Inherits IBusinessObjectCollection

        ''' <summary>
        ''' Default lets callers write list(i) in place of list.Item(i).
        ''' </summary>
        Default ReadOnly Property Item(nIndex As Integer) As IOrderCouponView
        ''' <summary>
        ''' Whether the returned view is already in the list depends on the implementation. Call Add
        ''' only when it is not, or it may appear twice.
        ''' </summary>
        Function CreateNew() As IOrderCouponView
        ''' <summary>
        ''' Shadows hides the base AddNew by name. A caller holding this list as
        ''' IBusinessObjectCollection reaches the base member and gets no IOrderCouponView.
        ''' </summary>
        Shadows Function AddNew() As IOrderCouponView
        ''' <summary>
        ''' Returns an Integer, documented on the sibling collections as the index of the added
        ''' item, usable with Item.
        ''' </summary>
        Function Add(Item As IOrderCouponView) As Integer
        ''' <summary>
        ''' Removes by item reference, not by index.
        ''' </summary>
        Sub Remove(Item As IOrderCouponView)
    End Interface

    ''' <summary>
    ''' Typed collection of editable coupons. Unlike the view lists, it can load itself through
    ''' Fill.
    ''' </summary>
    Public Interface IOrderCoupons
        Inherits IBusinessObjectCollection
        ''' <summary>
        ''' Default lets callers write coupons(i) in place of coupons.Item(i).
        ''' </summary>
        Default ReadOnly Property Item(nIndex As Integer) As IOrderCoupon
        ''' <summary>
        ''' Whether the returned coupon is already in the collection depends on the implementation.
        ''' Call Add only when it is not.
        ''' </summary>
        Function CreateNew() As IOrderCoupon
        ''' <summary>
        ''' Shadows hides the base AddNew by name, so the typed IOrderCoupon result is reached only
        ''' through this interface type.
        ''' </summary>
        Shadows Function AddNew() As IOrderCoupon
        ''' <summary>
        ''' Returns an Integer, documented on the sibling collections as the index of the added
        ''' item.
        ''' </summary>
        Function Add(Item As IOrderCoupon) As Integer
        ''' <summary>
        ''' Removes by item reference, not by index.
        ''' </summary>
        Sub Remove(Item As IOrderCoupon)
        ''' <summary>
        ''' Method to fill a collection of coupon based on the Orgnization Id, Orgnization Unit Id and Coupon Code
        ''' </summary>
        ''' <param name="OrganizationId">Unique identifier of an organization</param>
        ''' <param name="OrganizationUnitId">Unique identifier of an organization unit</param>
        ''' <param name="CouponCode">Unique identifier of a coupon</param>
        Sub Fill(OrganizationId As String, OrganizationUnitId As String, CouponCode As String)
    End Interface

    ''' <summary>
    ''' Coupon as seen by one customer, identified by MasterCustomerId together with SubCustomerId.
    ''' It carries CustomerExpirationDate and AvailableQuantity for that customer alongside the
    ''' coupon's own dates. Unlike IOrderCoupon, it has no ValuePercent or ValueAmount, so the
    ''' discount value must be read from the coupon itself.
    ''' </summary>
    Public Interface IOrderCustomerCouponView
        Inherits IBusinessObject

        '''<summary>
        ''' Unique identifier of an organization
        ''' </summary>
        ReadOnly Property OrganizationId As String
        ''' <summary>
        ''' Unique identifier of an organization unit
        ''' </summary>
        ReadOnly Property OrganizationUnitId As String
        ''' <summary>
        ''' Unique identifier of a coupon
        ''' </summary>
        ReadOnly Property CouponCode As String
        ''' <summary>
        ''' Description of the coupon
        ''' </summary>
        ReadOnly Property Description As String
        '''<summary>
        ''' Coupon effective date
        ''' </summary>
        ReadOnly Property EffectiveBeginDate As Date
        ''' <summary>
        ''' Coupon end date
        ''' </summary>
        ReadOnly Property EffectiveEndDate As Date
        ''' <summary>
        ''' The status of the coupon
        ''' </summary>
        ReadOnly Property StatusCode As ICode
        ''' <summary>
        ''' Description of the STATUS_CODE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property StatusCodeString As String
        ''' <summary>
        ''' The type of the coupon
        ''' </summary>
        ReadOnly Property CouponTypeCode As ICode
        ''' <summary>
        ''' Description of the COUPON_TYPE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property CouponTypeCodeString As String
        ''' <summary>
        ''' Product identifier
        ''' </summary>
        ReadOnly Property ProductCode As String
        ''' <summary>
        ''' Coupon expiration rule
        ''' </summary>
        ReadOnly Property ExpirationRuleCode As ICode
        ''' <summary>
        ''' Description of the EXPIRATION_RULE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property ExpirationRuleCodeString As String
        ''' <summary>
        ''' Order scope rule code
        ''' </summary>
        ReadOnly Property OrderScopeRuleCode As ICode
        ''' <summary>
        ''' Description of the ORDER_SCOPE_RULE_CODE valid value. This is a join field from other tables.
        ''' </summary>
        ReadOnly Property OrderScopeRuleCodeString As String
        ''' <summary>
        ''' Unique identifier of a master customer
        ''' </summary>
        ReadOnly Property MasterCustomerId As String
        ''' <summary>
        ''' Unique identifier of a sub customer
        ''' </summary>
        ReadOnly Property SubCustomerId As Integer
        ''' <summary>
        ''' Member only coupon flag
        ''' </summary>
        ReadOnly Property MembersOnlyFlag As Boolean
        ''' <summary>
        ''' Customer coupon expiration date
        ''' </summary>
        ReadOnly Property CustomerExpirationDate As Date
        ''' <summary>
        ''' Available quatity
        ''' </summary>
        ReadOnly Property AvailableQuantity As Long

    End Interface

    ''' <summary>
    ''' Typed collection of customer coupon views. It declares no Fill, so it is populated through
    ''' Add or AddNew, or arrives already filled.
    ''' </summary>
    Public Interface IOrderCustomerCouponViewList
        Inherits IBusinessObjectCollection

        ''' <summary>
        ''' Default lets callers write list(i) in place of list.Item(i).
        ''' </summary>
        Default ReadOnly Property Item(nIndex As Integer) As IOrderCustomerCouponView
        ''' <summary>
        ''' Whether the returned view is already in the list depends on the implementation. Call Add
        ''' only when it is not.
        ''' </summary>
        Function CreateNew() As IOrderCustomerCouponView
        ''' <summary>
        ''' Shadows hides the base AddNew by name. Through IBusinessObjectCollection the caller
        ''' reaches the base member, not this typed one.
        ''' </summary>
        Shadows Function AddNew() As IOrderCustomerCouponView
        ''' <summary>
        ''' Returns an Integer, documented on the sibling collections as the index of the added
        ''' item.
        ''' </summary>
        Function Add(Item As IOrderCustomerCouponView) As Integer
        ''' <summary>
        ''' Removes by item reference, not by index.
        ''' </summary>
        Sub Remove(Item As IOrderCustomerCouponView)
    End Interface

End Namespace
