' Declares one rate code offered for a product, with its rate structure and code, units, renewal
' target, shipping and pay-frequency defaults, discount and commission percentages, audit settings
' and web and default flags. It also reaches dependent data: the IProductPricingList of prices for
' the rate, cancel fees, membership rate subscriptions, appeal premiums and orders. Coded values
' come in ICode and String pairs such as RateStructure and RateStructureString.
' CreateMemberSubscription builds an IMembershipRateSubscription from product, rate structure and
' rate code strings.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ConvertEx

Namespace ProductInfo

   Public Interface IProductRateCode
      Inherits IBusinessObject

      Property ProductId() As Long
      Property RateCode() As ICode
         Property RateCodeString As String
         Property Description() As String
      Property SortOrder() As Integer
      Property NumberOfUnits() As Integer

      Property ShortPayProcCode() As ICode
         Property ShortPayProcCodeString As String

         ''' <summary>
         ''' RenewAsProductCode is a bare String, while RenewAsRateCode and RenewAsRateStructure
         ''' each have an ICode and a String form.
         ''' </summary>
         Property RenewAsProductCode() As String

      Property RenewAsRateCode() As ICode
         Property RenewAsRateCodeString As String
         Property ActiveFlag() As Boolean
         Property EcommerceFlag() As Boolean

      Property DefaultShipViaCode() As ICode
         Property DefaultShipViaCodeString As String

         Property GraceUnits() As Integer
      Property AgencyDiscountPct() As Decimal
      Property WaiveShippingFlag() As Boolean
      Property BackIssuesFlag() As Boolean
      Property ProrateAmountFlag() As Boolean
      Property DefaultRateFlag() As Boolean

      Property PayFrequencyCode() As ICode
         Property PayFrequencyCodeString As String

         Property DefaultRateWebFlag() As Boolean
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As Date
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As Date
      ReadOnly Property ConcurrencyId() As Long


      ReadOnly Property FundRaisingAppealPremiums() As FundRaisingInfo.IFundRaisingAppealPremiums
      ReadOnly Property MembershipRateSubscriptions() As MembershipInfo.IMembershipRateSubscriptions
      ReadOnly Property CancelFees() As IProductCancelFees
      ''' <summary>
      ''' PricingList links this rate to its price rows, which are the same IProductPricing type
      ''' that IProductPricingList returns from GetPrice.
      ''' </summary>
      ReadOnly Property PricingList() As IProductPricingList
      Property MaxBadges() As Integer
      Property IncludeInAuditFlag() As Boolean
      Property UseAdvertisingScheduleFlag() As Boolean
      Property SalesCommissionPercent() As Decimal
      Property PercentFeeFlag() As Boolean
      Property AdvertisingFulfillsFrequencyFlag() As Boolean
      Property CreditsAdvertisingEarnedPageFlag() As Boolean

      Property AuditTypeCode() As ICode
      Property AuditTypeCodeString As String


      ReadOnly Property Product() As IProduct
      ReadOnly Property IsRateStructureValid() As Boolean
      Property RateStructure() As ICode
         Property RateStructureString As String

      Property RenewAsRateStructure() As ICode
         Property RenewAsRateStructureString As String


         Property RateCodeList() As ICodeList

      ReadOnly Property IsOrderExistsForRate() As Boolean
      ReadOnly Property Orders() As OrderInfo.IOrderDetails
      ReadOnly Property IsCancellationFeeExists() As Boolean
      ''' <summary>
      ''' ComponetPackageId holds a Long and ComponentPackage holds the IProduct itself, and both
      ''' are writable.
      ''' </summary>
      Property ComponetPackageId() As Long
      Property ComponentPackage() As IProduct
      Property AgencyCommissionPercent() As Decimal

      Property PremiumTypeCode() As ICode
         Property PremiumTypeCodeString As String

         ReadOnly Property RateCodeDescriptionDisplay() As String
      ReadOnly Property RateCodeDisplayList() As ICodeList
      ReadOnly Property SubsystemBasedPayFrequencyCode() As ICodeList
      ReadOnly Property Subsystem() As String

      Property DefaultForeignShipViaCode() As ICode
         Property DefaultForeignShipViaCodeString As String



         ''' <summary>
         ''' IncludeAssociates is optional and is False when the caller omits it.
         ''' </summary>
         Function CreateMemberSubscription(SubscriptionParentProduct As String, SubscriptionProductCode As String, SubscriptionRateStructure As String, SubscriptionRateCode As String, Optional ByVal IncludeAssociates As Boolean = False) As MembershipInfo.IMembershipRateSubscription

      ''' <summary>
      ''' The property name is passed as plain text, so the compiler does not catch a name that
      ''' matches no property.
      ''' </summary>
      Sub OnProductPropertyChange(ByVal PropertyName As String)

   End Interface

End Namespace
