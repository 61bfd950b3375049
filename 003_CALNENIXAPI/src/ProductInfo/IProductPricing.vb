' Declares the contract for one product price row. It covers the product and rate the row belongs
' to, a dated price window with minimum, maximum and tolerance amounts, percent-fee settings, and
' advertising schedule and rate-card options. It also has read-only audit stamps, validity checks
' and navigation to related objects. Several coded values appear twice, once as an ICode and once
' as a String, such as RateCode and RateCodeString or CurrencyCode and CurrencyCodeString.
' IProductPricingList indexes, creates and returns items of this type, and IProductRateCode
' exposes such a list through PricingList.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ConvertEx

Namespace ProductInfo

   Public Interface IProductPricing
      Inherits IBusinessObject

      Property ProductId() As Long
      Property RateCode() As ICode
         Property RateCodeString As String

         ''' <summary>
         ''' Date is a value type in Visual Basic, so these properties can never hold Nothing;
         ''' assigning Nothing stores Date.MinValue.
         ''' </summary>
         Property PriceBeginDate() As Date
      Property PriceEndDate() As Date
      Property MinPrice() As Decimal
      Property MaxPrice() As Decimal
      Property WriteoffTolerance() As Decimal
      Property Price() As Decimal
      Property UseScheduleFlag() As Boolean

      Property FairMarketValue() As Decimal

      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As Date
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As Date
      ReadOnly Property ConcurrencyId() As Long

      ' Percent Pricing Procedures
      Property PercentFeeAmount() As Decimal
      Property UseAdvertisingScheduleFlag() As Boolean
      ''' <summary>
      ''' AdvertisingScheduleId is a plain String, while ScheduleId comes with an ICodeList
      ''' ScheduleIdList alongside it.
      ''' </summary>
      Property AdvertisingScheduleId() As String
      Property PercentCalculationMethodCode() As ICode
         Property PercentCalculationMethodCodeString As String

         Property PricePercent() As Decimal

      ReadOnly Property Schedules() As MembershipInfo.IMembershipDuesSchedules
      ReadOnly Property SubSystem() As String

      ''' <summary>
      ''' The Is...Valid members are read-only, so callers cannot set them through this interface
      ''' and only read what the implementation reports.
      ''' </summary>
      ReadOnly Property IsRateCodeValid() As Boolean
      ReadOnly Property IsRateStructureValid() As Boolean
      ReadOnly Property IsCurrencyValid() As Boolean
      ReadOnly Property IsPriceBeginDateValid() As Boolean
      ReadOnly Property IsScheduleIdValid() As Boolean
      ReadOnly Property ProductRateCode() As IProductRateCode
      ReadOnly Property Product() As IProduct
      ReadOnly Property IsAdvScheduleIdValid() As Boolean
      ''' <summary>
      ''' PreventRecursion is writable, unlike the read-only checks around it;
      ''' IProductRevenueDistribution declares a property with the same name.
      ''' </summary>
      Property PreventRecursion() As Boolean
      ReadOnly Property Orders() As OrderInfo.IOrderDetails
      ReadOnly Property IsOrderExistsForPrice() As Boolean
      ReadOnly Property CancelFees() As IProductCancelFees
      Property CurrencyCode() As ICode
         Property CurrencyCodeString As String

         Property RateStructure() As ICode
         Property RateStructureString As String


         ReadOnly Property IsActive() As Boolean

      Property ScheduleIdList() As ICodeList
      Property ScheduleId() As String

      ReadOnly Property AdvertisingScheduleInfo() As AdvertisingInfo.IAdvertisingSchedules
      ReadOnly Property AdvertisingScheduleDetailYears() As AdvertisingInfo.IAdvertisingScheduleDetailYears

      Property UseAdvertisingRateCardPricingFlag() As Boolean
      Property AdvertisingRateCardBeginYearCode() As String
      Property AdvertisingRateCardEndYearCode() As String

      Property DisplaySalePriceFlag() As Boolean
      Property DisplayEndDateFlag() As Boolean
      Property ComparisonPrice() As Decimal

   End Interface

End Namespace
