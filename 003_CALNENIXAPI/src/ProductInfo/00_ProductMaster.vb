' Declares interface contracts for a product and several of its child records: abstracts,
' accounting settings, cancellation fees with reusable fee schedules, and categories. Every record
' interface inherits IBusinessObject. Every list interface inherits IBusinessObjectCollection and
' has the same shape: a typed default indexer, CreateNew, AddNew, Add, Remove and a Fill that
' takes key values. Links run both ways, since IProduct reaches its accounts, cancellation fees
' and categories, and each of those records points back through a Product property. A cancellation
' fee can reference a schedule, whose detail rows point back to it through MasterScheduleInfo.
Option Strict On
Option Explicit On

Imports CALNENIX.API.AbstractInfo
Imports CALNENIX.API.AdvertisingInfo
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.CertificationInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.DigitalContentDeliveryInfo
Imports CALNENIX.API.ExhibitionInfo
Imports CALNENIX.API.FacilityInfo
Imports CALNENIX.API.FundRaisingInfo
Imports CALNENIX.API.GeneralLedgerInfo
Imports CALNENIX.API.InventoriedProductInfo
Imports CALNENIX.API.MeetingInfo
Imports CALNENIX.API.MembershipInfo
Imports CALNENIX.API.MiscellaneousInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.SubscriptionInfo
Imports CALNENIX.API.TranscriptInfo

Namespace ProductInfo

    ''' <summary>
    ''' Subsystem Product
    ''' </summary>
    Public Interface IProduct
        Inherits IBusinessObject

        ''' <summary>
        ''' Numeric key of the product. The account, cancellation fee and category records below
        ''' each carry their own writable ProductId of the same Long type.
        ''' </summary>
        Property ProductId As Long

        ''' <summary>
        ''' Organization and unit are held here as plain String keys. The read-only Organization and
        ''' OrganizationUnit properties further down return IApplicationOrganization and
        ''' IApplicationOrganizationUnit objects instead.
        ''' </summary>
        Property OrganizationId As String
        Property OrganizationUnitId As String

        ''' <summary>
        ''' For the parent link, this String is the only writable member in this interface.
        ''' ParentProductInfo, IsParentProduct, SubProducts and SubProductsWithParent are all
        ''' read-only. ParentProductInfo returns IProduct, so the contract is recursive and a walk
        ''' up the chain has to stop on its own condition.
        ''' </summary>
        Property ParentProduct As String
        ReadOnly Property BadgeInfo As IMeetingBadgeConfigMasters

        Property ProductCode As String
        Property ShortName As String
        Property LongName As String

        Property MasterProductFlag As Boolean

        ''' <summary>
        ''' Every ICode property in this interface has a writable String twin whose name adds the
        ''' suffix String, for example ProductTypeCode and ProductTypeCodeString. Both members are
        ''' settable, so a caller may assign either form.
        ''' </summary>
        Property ProductTypeCode As ICode
        Property ProductTypeCodeString As String

        Property PricingMethodCode As ICode
        Property PricingMethodCodeString As String

        Property PackageDiscountPct As Decimal

        Property ProductClassCode As ICode
        Property ProductClassCodeString As String

        Property ProductStatusCode As ICode
        Property ProductStatusCodeString As String

        Property ProductStatusDate As Date

        Property UnitOfMeasureCode As ICode
        Property UnitOfMeasureCodeString As String

        Property QuantityPerUnit As Integer

        Property AvailableToOrdersFlag As Boolean
        Property AvailableDate As Date
        Property ExpirationDate As Date
        Property RenewableFlag As Boolean
        Property ReturnableFlag As Boolean
        Property StandingOrderBackissFlag As Boolean

        Property LastSoldDate As Date
        Property CumSoldQuantity As Long
        Property YtdSoldQuantity As Long

        Property DescriptionTextId As Long

        Property CampaignExclusiveFlag As Boolean
        Property FundExclusiveFlag As Boolean
        Property AppealExclusiveFlag As Boolean

        Property ValidFlag As Boolean

        ''' <summary>
        ''' The same read-only block of AddedBy, AddedOn, ChangedBy, ChangedOn and ConcurrencyId
        ''' appears in every record interface in this file. None of these values can be assigned
        ''' through these contracts.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As Long

        Property ProductUrl As String
        Property CreateTransactionFlag As Boolean

        ReadOnly Property CertificationCustomerCertifications As ICertificationCustomerCertifications

        ReadOnly Property FacilityProductFacilities As IFacilityProductFacilities
        ReadOnly Property FacilityProductOptions As IFacilityProductOptions
        ReadOnly Property FundRaisingCredits As IFundRaisingCredits
        ReadOnly Property InventoryProduct As IInventoryProduct
        ReadOnly Property MembershipProduct As IMembershipProduct
        ReadOnly Property MeetingProduct As IMeetingProduct
        ''' <summary>
        ''' Each IProductAccount in this list exposes Product, which returns an IProduct again. Code
        ''' that follows both directions of the link without tracking visited objects can loop.
        ''' </summary>
        ReadOnly Property Accounts As IProductAccounts
        ReadOnly Property Categories As IProductCategories

        ReadOnly Property Components As IProductComponents
        ReadOnly Property Education As IProductEducation
        ReadOnly Property Files As IProductFiles

        ReadOnly Property Keywords As IProductKeywords
        ReadOnly Property PaymentSchedules As IProductPaymentSchedules
        ReadOnly Property PricingList As IProductPricingList

        ReadOnly Property QuickPicks As IProductQuickPicks
        ReadOnly Property RateCodes As IProductRateCodes
        ReadOnly Property RelatedCustomers As IProductRelatedCustomers
        ReadOnly Property Relations As IProductRelations

        ReadOnly Property Shippings As IProductShippings

        ''' <summary>
        ''' Each IProductCancelFee in this list can carry a ScheduleId and expose ScheduleInfo. This
        ''' lets several fees refer to one IProductCancelFeeSchedule rather than each holding its
        ''' own detail rows.
        ''' </summary>
        ReadOnly Property CancellationFees As IProductCancelFees

        ReadOnly Property TextList As IProductTextList

        ReadOnly Property WebControl As IProductWebControl
        ReadOnly Property SubscriptionProduct As ISubscriptionProduct
        ReadOnly Property TranscriptPrograms As ITranscriptPrograms
        ReadOnly Property ExhibitionProduct As IExhibitionProduct
        Property MembersOnlyFlag As Boolean
        Property DirectPriceUpdateFlag As Boolean
        Property PackageSelectionTypeCode As ICode
        Property PackageSelectionTypeCodeString As String
        Property EligibleForCommissionFlag As Boolean

        '// Segment Information
        Property SegmentRuleCode As ICode
        Property SegmentRuleCodeString As String
        Property SegmentQualifier1 As String
        Property SegmentQualifier2 As String
        Property SegmentControlFlag As Boolean
        ReadOnly Property AdvertisingMediaList As IAdvertisingMediaList
        ReadOnly Property AdvertisingProduct As IAdvertisingProduct
        ReadOnly Property ApplicationEventProducts As IApplicationEventProducts
        ReadOnly Property HotelBlockingMasters As IHotelBlockingMasters
        ReadOnly Property MeetingProductLocations As IMeetingProductLocations

        ReadOnly Property CampaignInfo As IFundRaisingCampaign
        ReadOnly Property FundInfo As IFundRaisingFund
        ReadOnly Property AppealInfo As IFundRaisingAppeal

        ReadOnly Property CourseInfo As ITranscriptCourse

        ReadOnly Property Certification As ICertification 'Deprecated
        ReadOnly Property CertificationRequirements As ICertificationRequirements 'Deprecated
        ''' <summary>
        ''' Most Is… and Can… members in this interface are read-only Booleans that callers can
        ''' query but not set. Five Is… properties are writable: IsRateDefinitionRequired,
        ''' IsProductFileDeleteRequired, IsDonationFlag, IsProductBeingCopied and IsUmbrellaProduct.
        ''' </summary>
        ReadOnly Property IsDefaultRateCodeAvailable As Boolean
        ReadOnly Property IsWebDefaultRateCodeAvailable As Boolean
        Property SegmentDescription As String
        ''' <summary>
        ''' ExhibhitionBooths, Booths and BoothsWithBoothNumber all return IExhibitionProductBooths,
        ''' so the type alone does not tell them apart. Callers must pick one by name.
        ''' </summary>
        ReadOnly Property ExhibhitionBooths As IExhibitionProductBooths
        ReadOnly Property GLSubsystemAccountDefaults As IGLProductAccountDefault
        ReadOnly Property IsDefaultRateDefined As Boolean
        ReadOnly Property IsDefaultStructureAvailable As Boolean
        ReadOnly Property SubsystemRateDefaults As IRateStructureDefaultRates
        ReadOnly Property ARAccountPairs As IGLARAccountPairs
        ReadOnly Property Orders As IOrderDetails
        ''' <summary>
        ''' RevenueDistributions, RevenueDistributionGroups and RevDistributionsForDate share the
        ''' IProductRevenueDistributions type. Of these, only RevenueDistributionGroups is writable.
        ''' RevDistributionsForDate takes no argument, so any date it depends on cannot be passed in
        ''' at the call.
        ''' </summary>
        ReadOnly Property RevenueDistributions As IProductRevenueDistributions


        ReadOnly Property IsAvailableDateValid As Boolean
        ReadOnly Property RevenueAccountPairs As IGLRevenueAccountPairs
        ReadOnly Property Coupons As IProductCoupons
        ReadOnly Property CouponsReferencingProduct As IOrderCouponViewList
        ReadOnly Property QualifiedDiscounts As IDiscounts
        ReadOnly Property MemberGroup As IMembershipGroup
        ReadOnly Property SubProducts As IProducts
        ReadOnly Property ParentProductInfo As IProduct
        ReadOnly Property LinkedCoupons As IOrderCouponViewList
        ReadOnly Property IsMTGProduct As Boolean
        ReadOnly Property IsParentProduct As Boolean
        ReadOnly Property SubProductsWithParent As IProducts
        ReadOnly Property IsXBTProduct As Boolean
        ''' <summary>
        ''' On the product, Subsystem is a writable ICode with a String twin.
        ''' IProductAccount.Subsystem and IProductCategory.Subsystem are read-only Strings instead.
        ''' </summary>
        Property Subsystem As ICode
        Property SubsystemString As String
        ReadOnly Property BadgeProducts As IProducts
        Property PurchaseProduct As Boolean
        Property ProductSubLine As String
        ReadOnly Property IsPackageProduct As Boolean

        ReadOnly Property IsSubscriptionProduct As Boolean
        ReadOnly Property IsINVProduct As Boolean
        ReadOnly Property IsMBRProduct As Boolean
        ReadOnly Property IsMISCProduct As Boolean

        'Added for Multisegment Revenue Distribution
        Property Appeal As ICode
        Property AppealString As String
        Property Campaign As ICode
        Property CampaignString As String
        Property Fund As ICode
        Property FundString As String
        ReadOnly Property OrdShippingSimpleInfo As IOrderShippingSimpleDetails
        ReadOnly Property OrdShippingSchedule As IOrderShippingSchedules
        ReadOnly Property EducationExamDetails As ITranscriptExamDetails
        ReadOnly Property Booths As IExhibitionProductBooths
        ReadOnly Property BoothsWithBoothNumber As IExhibitionProductBooths
        Property RevenueDistributionGroups As IProductRevenueDistributions
        Property RevenueDistributionDate As Date
        ReadOnly Property AdType As String
        ReadOnly Property AdSize As String
        ReadOnly Property AdColorWeb As String
        ReadOnly Property AdPremiumPosition As String

        ''' <summary>
        ''' TotalPrice and OrderPricing are writable. GetOrderPricing is a Sub declared further down
        ''' that returns nothing, and these are properties of matching type where a caller can read
        ''' pricing state afterwards.
        ''' </summary>
        Property TotalPrice As Decimal
        Property OrderPricing As IOrderMaster

        ReadOnly Property RevDistributionsForDate As IProductRevenueDistributions

        ReadOnly Property IsRatePricingDefined As Boolean
        ReadOnly Property IsGLAccountDefined As Boolean
        ReadOnly Property IsRevAccountDefined As Boolean
        ReadOnly Property IsShippingChargeDefined As Boolean
        ReadOnly Property IsCancellationFeeDefined As Boolean
        ReadOnly Property IsComponentDefined As Boolean
        ReadOnly Property CanCreatePrintVersion As Boolean 'For INVProduct only
        ReadOnly Property CanCreateDigitalVersion As Boolean 'For INVProduct only
        ReadOnly Property RevenueDistributionMasters As IProductRevenueDistributionMasters

        Property IsRateDefinitionRequired As Boolean
        'Education Product
        Property CourseCode As String
        Property ExamCode As String
        ReadOnly Property MeetingStartDate As Date
        Property ZeroPriceFlag As Boolean
        ReadOnly Property Transcript As ITranscriptProduct
        ReadOnly Property IsCRTProduct As Boolean
        ReadOnly Property IsTRNProduct As Boolean
        ReadOnly Property CertificationCustomerRequirementDetails As ICertificationCustomerRequirementDetails
        ReadOnly Property CertificationCodeList As ICodeList
        ReadOnly Property UploadBatchId As String

        Property IsProductFileDeleteRequired As Boolean
        ReadOnly Property IsFNDProduct As Boolean
        ReadOnly Property FundRaisingProduct As IFundRaisingProduct
        ReadOnly Property ParentCampaignInfo As IFundRaisingCampaign
        ReadOnly Property ParentFundInfo As IFundRaisingFund
        ReadOnly Property OrderDetailMeetingAttendanceViewList As IOrderDetailMeetingAttendanceViewList
        ReadOnly Property IsADVProduct As Boolean
        'Advertising Product Information
        ReadOnly Property AdvertisingMediaInfo As IAdvertisingMedia
        ReadOnly Property AdvertisingProductDefaultInfo As IApplicationOrganizationUnitAdvertisingProdDefault

        'Add Commission Flag
        Property EligibleForAgencyCommissionFlag As Boolean
        ReadOnly Property RelatedTextList As IProductTextList
        ReadOnly Property WebShortTextList As IProductTextList
        ReadOnly Property WebLongTextList As IProductTextList
        ReadOnly Property ProductDescriptionTextList As IProductTextList
        Property ProductManagerEmail As String
        ReadOnly Property IsLinkedToAnAdvertisingMedia As Boolean
        ReadOnly Property ProductReviewAdvertiserViewList As IProductReviewAdvertiserViewList
        ReadOnly Property TotalAdvertiser As Long
        ReadOnly Property TotalAmount As Decimal
        ReadOnly Property IsDCDProduct As Boolean
        ReadOnly Property DCDProductInfo As IProduct
        ReadOnly Property DCDFiles As IDigitalContentDeliverySetupList
        Property HasAssignedSalesRepFlag As Boolean
        Property IsDonationFlag As Boolean
        Property CurrencyLockCode As ICode
        Property CurrencyLockCodeString As String
        Property IsProductBeingCopied As Boolean
        ReadOnly Property ProductLinkedAbstracts As IAbstractSubmissionProductLinks
        Property OnePriceOnlyFlag As Boolean
        Property ExcludeFromDiscountFlag As Boolean
        Property PrimarySearchGroup As String
        ReadOnly Property PrimarySearchGroupName As String
        ReadOnly Property IsFACProduct As Boolean
        ReadOnly Property OptionProducts As IProducts
        ReadOnly Property FoodServiceProducts As IProducts
        ReadOnly Property IsAccountSetupRequiredForFNDProduct As Boolean
        ReadOnly Property MobileControl As IProductMobileControl
        ReadOnly Property MobileImage As IProductMobileImage
        ReadOnly Property IsWebEnabled As Boolean
        ReadOnly Property StarRatings As IProductStarRatings
        ReadOnly Property StarRatingSummary As IProductStarRatingSummaryView
        ReadOnly Property OrganizationUnit As IApplicationOrganizationUnit
        ReadOnly Property Organization As IApplicationOrganization
        ReadOnly Property HasStarRartingFlag As Boolean
        ReadOnly Property ProductMultiGroupOptions As IProductOptions
        ReadOnly Property TotalMultiGroupProducts As Integer
        ReadOnly Property MultiGroupLinkInfo As IProductOptions
        ReadOnly Property LinkedToMultiGroupInfoText As String
        Property IsUmbrellaProduct As Boolean
        ReadOnly Property RelatedRoles As IProductRelatedRoles
        ReadOnly Property IsIMSRoleEnabled As Boolean

        ReadOnly Property StarRatingAppropriateSummary As IProductStarRatingAppropriateView
        ReadOnly Property IsComponentOnlyStandingProduct As Boolean

        ReadOnly Property QuickInfoPriceRange As String
        ReadOnly Property QuickInfoAvailability As String
        ReadOnly Property QuickInfoExtendedDescription As String

        ReadOnly Property DCDProduct As IDigitalContentDeliveryProduct
        ReadOnly Property ProductImages As IProductImages
        ReadOnly Property ProductRelatedLinks As IProductRelatedLinks

        ReadOnly Property IsMBROnlineAvailable As Boolean

        ReadOnly Property ProductQuestions As IApplicationProductQuestions
        Property MeetingBadgeConfigMasterId As Long
        Property QuestionnaireTitle As String
        Property QuestionnaireActiveFlag As Boolean
        Property EligibleForFreeShipping As Boolean
        ReadOnly Property WebThankYouTextList As IProductTextList
        Property CCBillingDescription As String
        Property CCPhoneBillingDescription As String
        Property CCURLBillingDescription As String
        Property CCCityBillingDescription As String
        ReadOnly Property IsCCBillingDescription As Boolean

        ReadOnly Property ProductSEO As IProductSEO
        ReadOnly Property CanCommitMeetingCount As Boolean 'Check if Meeting Max and Target registrations have already met
        Property UseProductClassConfTextFlag As Boolean
        Property OrderConfText As String
        ReadOnly Property ProductClassText As IProductClassText
        ReadOnly Property IsProductClassTextAvailable As Boolean

        ''' <summary>
        ''' Takes its own ProductId argument, so the product checked need not be this instance. The
        ''' ship-to customer is identified by a String master id plus an Integer sub id, the same
        ''' pairing used by GetCustomerPrice and GetOrderPricing.
        ''' </summary>
        Function IsMeetingAlreadyRegisteredForMember(ByVal ProductId As Long, ByVal ShipMasterCustomerId As String, ByVal ShipSubCustomerId As Integer) As Boolean
        ''' <summary>
        ''' Receives the rows as a System.Data.DataTable together with the acting UserId and reports
        ''' the outcome only as a Boolean.
        ''' </summary>
        Function SaveMTGOrderDetail(ByVal MTGOrderDetail As System.Data.DataTable, ByVal UserId As String) As Boolean
        ''' <summary>
        ''' Overloaded by ValidateProduct(IsValidatedManually) below. Any implementing class must
        ''' supply both signatures.
        ''' </summary>
        Function ValidateProduct() As Boolean
        Function AddWebControl() As Boolean

        Function AddProductSEO() As Boolean

        Function AddEducation() As Boolean
        Function DeleteEducation() As Boolean
        ''' <summary>
        ''' Currency and IsForWeb are optional and default to Nothing and False, so
        ''' GetCustomerPrice("A", 0) binds exactly like GetCustomerPrice("A", 0, Nothing, False).
        ''' GetDefaultPrice and GetMemberPrice share the same two optional tail parameters.
        ''' </summary>
        Function GetCustomerPrice(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, Optional ByVal Currency As String = Nothing, Optional ByVal IsForWeb As Boolean = False) As Decimal
        Function GetDefaultPrice(Optional ByVal Currency As String = Nothing, Optional ByVal IsForWeb As Boolean = False) As Decimal
        Function GetMemberPrice(Optional ByVal Currency As String = Nothing, Optional ByVal IsForWeb As Boolean = False) As Decimal
        ''' <summary>
        ''' Being a Sub, its result can reach the caller only through object state or an exception.
        ''' The time-only literal default for OrderDate equals Date's default value (Date.MinValue),
        ''' so an omitted OrderDate looks the same as one passed as Nothing. Quantity defaults to 1
        ''' and SubCustomerID to 0.
        ''' </summary>
        Sub GetOrderPricing(ByVal ProductID As Integer, Optional ByVal MasterCustomerID As String = Nothing, Optional ByVal SubCustomerID As Integer = 0, Optional ByVal RateStructure As String = Nothing, Optional ByVal RateCode As String = Nothing, Optional ByVal OrderDate As Date = #12:00:00 AM#, Optional ByVal Quantity As Integer = 1)
        ''' <summary>
        ''' The date bounds are Strings rather than Date values. Option Strict therefore cannot
        ''' check their form, and the expected format is up to the implementing class.
        ''' </summary>
        Function UpdateCRTOrderDetail(ByVal IsDateRange As Boolean, ByVal StartDate As String, ByVal Enddate As String) As Boolean
        ''' <summary>
        ''' Like UpdateCRTOrderDetail, it takes StartDate, EndDate and CECreditDate as Strings.
        ''' IsAllCert and CertificationCode are both passed, so callers should supply a
        ''' CertificationCode even when IsAllCert is True, since the parameter is not optional.
        ''' </summary>
        Function ScanCRTOrders(ByVal IsAllCert As Boolean, ByVal CertificationCode As String, ByVal IsDateRange As Boolean, ByVal StartDate As String, ByVal EndDate As String, ByVal CECreditDate As String) As Boolean
        Function DeleteServerSideProductFile() As Boolean
        Function DeleteProductFile(ByVal FileTypeCode As String, ByVal FileSpec As String) As Boolean
        ''' <summary>
        ''' Three Boolean parameters in a row. Named arguments such as TranscriptforNoShows:=True
        ''' keep call sites readable and prevent swapping two flags unnoticed.
        ''' </summary>
        Function CreateTranscripts(ByVal UpdateforallSessions As Boolean, ByVal TranscriptforAttendees As Boolean, ByVal TranscriptforNoShows As Boolean) As Boolean

        ''' <summary>
        ''' AddProductText is overloaded by parameter count, and the second form adds a Long
        ''' RelatedProductId. Removal is split the same way: RemoveProductText takes an Integer
        ''' UniqueId, while RemoveProductTextForRelatedProducts takes the IProductText object
        ''' itself.
        ''' </summary>
        Function AddProductText(ByVal TextType As String) As IProductText
        Function RemoveProductText(ByVal UniqueId As Integer) As Boolean
        ''' <summary>
        ''' Takes no arguments and returns nothing, so any totals it computes reach callers only
        ''' through object state. TotalAdvertiser and TotalAmount are the read-only totals this
        ''' interface exposes.
        ''' </summary>
        Sub ComputeTotalAdvertiserAndAmount()

        Function AddProductText(ByVal TextType As String, ByVal RelatedProductId As Long) As IProductText
        Function RemoveProductTextForRelatedProducts(ByVal oProductText As IProductText) As Boolean

        Function ValidateProduct(ByVal IsValidatedManually As Boolean) As Boolean
        Function AddMobileControl() As Boolean

        Function GetGroupWebSalePriceInfo() As String

        ''' <summary>
        ''' Option product ids arrive as a String array, although ProductId on IProduct is a Long.
        ''' Callers convert each id to text before calling.
        ''' </summary>
        Function AddProductOptions(ByVal OptionProductIds As String(), ByVal Option1 As String, ByVal Option2 As String) As Boolean

    End Interface


#Region "ProductAbstract"

    ''' <summary>
    ''' Record holding an abstract's Long AbstractId, its Title and the AbstractText body, alongside
    ''' the standard read-only audit block.
    ''' </summary>
    Public Interface IProductAbstract
        Inherits IBusinessObject

        Property AbstractId As Long
        Property Title As String
        Property AbstractText As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As Long

    End Interface

    ''' <summary>
    ''' Typed list of IProductAbstract items following the collection shape used throughout this
    ''' file.
    ''' </summary>
    Public Interface IProductAbstracts
        Inherits IBusinessObjectCollection

        ''' <summary>
        ''' Default makes the collection indexable directly, as list(0), and returns the typed item
        ''' instead of a base object. Every list interface in this file declares its indexer this
        ''' way with an Int32 index.
        ''' </summary>
        Default ReadOnly Property Item(ByVal nIndex As Int32) As IProductAbstract

        Function CreateNew() As IProductAbstract
        ''' <summary>
        ''' Shadows hides any same-named inherited member, so a caller holding this interface type
        ''' gets the typed IProductAbstract signature. Remove is shadowed the same way in every list
        ''' here.
        ''' </summary>
        Shadows Function AddNew() As IProductAbstract

        Function Add(ByVal Item As IProductAbstract) As Int32
        Shadows Sub Remove(ByVal Item As IProductAbstract)

        ''' <summary>
        ''' Fill is keyed by the single Long AbstractId, the same key each IProductAbstract carries.
        ''' </summary>
        Sub Fill(ByVal AbstractId As Long)

    End Interface

#End Region

#Region "ProductAccount"

    ''' <summary>
    ''' Accounting settings for a product, covering tax and VAT categories, revenue recognition, pay
    ''' priority and GL accounts, bounded by an effective date range.
    ''' </summary>
    Public Interface IProductAccount
        Inherits IBusinessObject

        Property ProductId As Long
        Property TaxableFlag As Boolean
        Property TaxCategoryCode As ICode
        Property TaxCategoryCodeString As String
        Property VATCategoryCode As ICode
        Property VATCategoryCodeString As String
        Property RevenueRecogMethodCode As ICode
        Property RevenueRecogMethodCodeString As String
        Property RevenuePeriods As Int32
        Property RevenueRecogDate As Date
        Property PayPriority As Int32
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As Long
        ReadOnly Property RateCodes As IProductRateCodes
        ReadOnly Property Relations As IProductRelations
        ReadOnly Property RevenueDistributions As IProductRevenueDistributions
        ReadOnly Property WebControl As IProductWebControl
        Property ARAccountCompanyNumber As String
        ''' <summary>
        ''' Read-only String here, while IProduct.Subsystem is a writable ICode. Changing it is not
        ''' possible through this interface.
        ''' </summary>
        ReadOnly Property Subsystem As String

        '// For MultiSegment Revenue Distribution
        Property EffectiveBeginDate As Date
        ''' <summary>
        ''' The account has an effective begin and end date, and IsBeginDateValid reports on the
        ''' begin date as a read-only flag.
        ''' </summary>
        Property EffectiveEndDate As Date
        ReadOnly Property Product As IProduct

        ReadOnly Property IsBeginDateValid As Boolean
        ReadOnly Property IsOrderExistsForAccount As Boolean
        'Added for UC
        ReadOnly Property Orders As IOrderDetails

        ReadOnly Property AccountMaster As IGLAccountMaster

        ''' <summary>
        ''' Thirteen GL account settings follow, from ARAccount through FundRaisingAssetAccount.
        ''' Each is a writable ICode with a String twin named with the suffix String.
        ''' </summary>
        Property ARAccount As ICode
        Property ARAccountString As String
        Property AgencyDeferredDiscAccount As ICode
        Property AgencyDeferredDiscAccountString As String
        Property AgencyDiscAccount As ICode
        Property AgencyDiscAccountString As String
        Property CancellationAccount As ICode
        Property CancellationAccountString As String
        Property DeferredDiscountAccount As ICode
        Property DeferredDiscountAccountString As String
        Property DeferredShippingAccount As ICode
        Property DeferredShippingAccountString As String
        Property DiscountAccount As ICode
        Property DiscountAccountString As String
        Property PplAccount As ICode
        Property PplAccountString As String
        Property SpaceCreditAccount As ICode
        Property SpaceCreditAccountString As String
        Property TradeForServicesAccount As ICode
        Property TradeForServicesAccountString As String
        Property WriteOffAccount As ICode
        Property WriteOffAccountString As String
        Property InKindExpenseAccount As ICode
        Property InKindExpenseAccountString As String
        Property FundRaisingAssetAccount As ICode
        Property FundRaisingAssetAccountString As String

        Property ForceVatFlag As Boolean
        Property VatCountry As ICode
        Property VatCountryString As String
        Property SubscriptionRecognitionDate As ICode
        Property SubscriptionRecognitionDateString As String
        ''' <summary>
        ''' The property name is passed as a plain String, so a mistyped name is not caught at
        ''' compile time. NameOf gives a compiler-checked value for the argument.
        ''' </summary>
        Sub OnProductPropertyChange(ByVal PropertyName As String)
    End Interface

    ''' <summary>
    ''' List of account records for one product. Its Fill and date lookup both work with dates,
    ''' matching the effective range each account carries.
    ''' </summary>
    Public Interface IProductAccounts
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Int32) As IProductAccount

        Function CreateNew() As IProductAccount
        Shadows Function AddNew() As IProductAccount
        Function Add(ByVal Item As IProductAccount) As Int32
        Shadows Sub Remove(ByVal Item As IProductAccount)
        ''' <summary>
        ''' Keyed by the product and an effective begin date, the same pair of fields each
        ''' IProductAccount exposes.
        ''' </summary>
        Sub Fill(ByVal ProductId As Long, ByVal EffectiveBeginDate As Date)
        ''' <summary>
        ''' Returns a single IProductAccount for one reference date, rather than the list of
        ''' accounts the product may hold across several effective ranges.
        ''' </summary>
        Function GetProductAccountForDate(ByVal ReferenceDate As Date) As IProductAccount
    End Interface

#End Region

#Region "ProductCancelFee"

    ''' <summary>
    ''' One cancellation fee for a product, scoped by rate structure, rate code, currency and
    ''' effective dates. It can also point to a shared schedule.
    ''' </summary>
    Public Interface IProductCancelFee
        Inherits IBusinessObject

        Property ProductId As Long
        Property RateCode As ICode
        Property RateCodeString As String
        Property EffectiveBeginDate As Date
        Property EffectiveEndDate As Date
        ''' <summary>
        ''' Amount and percentage sit side by side as Decimals. The CreateNewCancelFee overloads
        ''' instead take one CancelFee value plus an optional percentage flag that defaults to
        ''' False.
        ''' </summary>
        Property CancelAmount As Decimal
        Property CancelPct As Decimal
        ReadOnly Property AddedBy As String
        ''' <summary>
        ''' Date is Visual Basic's keyword for System.DateTime, so these audit dates have the same
        ''' type as the DateTime ones in the other records.
        ''' </summary>
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        '// Multicurrency Rate Coding
        Property RateStructure As String
        ''' <summary>
        ''' The four validity checks are read-only, so a caller can only read them after setting the
        ''' fields they relate to.
        ''' </summary>
        ReadOnly Property IsBeginDateValid As Boolean
        ReadOnly Property IsRateStructureValid As Boolean
        ReadOnly Property IsRateCodeValid As Boolean
        ReadOnly Property IsCurrencyValid As Boolean

        ReadOnly Property ProductRateCode As IProductRateCode
        ReadOnly Property PricingList As IProductPricingList
        ReadOnly Property Product As IProduct

        'SubscriptionCancellation
        Property CurrencyCode As ICode
        Property CurrencyCodeString As String
        ''' <summary>
        ''' ScheduleId is a String, the same type as IProductCancelFeeSchedule.ScheduleId.
        ''' ScheduleInfo returns an IProductCancelFeeSchedule object.
        ''' </summary>
        Property UseScheduleIDFlag As Boolean
        Property ScheduleId As String
        ReadOnly Property ScheduleInfo As IProductCancelFeeSchedule

    End Interface

    ''' <summary>
    ''' Reusable cancellation fee schedule identified by organization, organization unit and
    ''' ScheduleId. These are the same three keys IProductCancelFeeSchedules.Fill takes.
    ''' </summary>
    Public Interface IProductCancelFeeSchedule
        Inherits IBusinessObject

        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property ScheduleId As String
        Property ActiveFlag As Boolean
        Property Description As String
        ''' <summary>
        ''' The fee basis and its unit are each a writable ICode with a String twin. The detail rows
        ''' below measure their ranges in Decimal units.
        ''' </summary>
        Property CancelFeeBasisCode As ICode
        Property CancelFeeBasisCodeString As String
        Property CancelFeeBasisUnitCode As ICode
        Property CancelFeeBasisUnitCodeString As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As Long

        ''' <summary>
        ''' ScheduleDetail holds the range rows, and each row points back through
        ''' MasterScheduleInfo. ProductScheduleInfo returns the IProductCancelFees list.
        ''' </summary>
        ReadOnly Property ScheduleDetail As IProductCancelFeeScheduleDetails
        ReadOnly Property ProductScheduleInfo As IProductCancelFees
    End Interface

    ''' <summary>
    ''' One range row within a schedule, carrying the schedule's three keys plus its own range
    ''' bounds and the fee amount or percentage.
    ''' </summary>
    Public Interface IProductCancelFeeScheduleDetail
        Inherits IBusinessObject


        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property ScheduleId As String
        ''' <summary>
        ''' The range bounds are Decimal, so a row can start or end at a fractional unit such as
        ''' 0.5. MinimumUnitsFromBasisDate is also the fourth key of
        ''' IProductCancelFeeScheduleDetails.Fill.
        ''' </summary>
        Property MinimumUnitsFromBasisDate As Decimal
        Property MaximumUnitsToBasisDate As Decimal
        Property CancelAmount As Decimal
        Property CancelPCT As Decimal
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        ReadOnly Property MasterScheduleInfo As IProductCancelFeeSchedule

    End Interface

    ''' <summary>
    ''' Typed list of schedule rows.
    ''' </summary>
    Public Interface IProductCancelFeeScheduleDetails
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Int32) As IProductCancelFeeScheduleDetail

        Function CreateNew() As IProductCancelFeeScheduleDetail
        Shadows Function AddNew() As IProductCancelFeeScheduleDetail

        Function Add(ByVal Item As IProductCancelFeeScheduleDetail) As Int32
        Shadows Sub Remove(ByVal Item As IProductCancelFeeScheduleDetail)

        ''' <summary>
        ''' Takes four keys: organization, unit, schedule and the row's MinimumUnitsFromBasisDate.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ScheduleId As String, ByVal MinimumUnitsFromBasisDate As Decimal)

    End Interface

    ''' <summary>
    ''' Typed list of schedules, with an extra copy operation.
    ''' </summary>
    Public Interface IProductCancelFeeSchedules
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Int32) As IProductCancelFeeSchedule

        Function CreateNew() As IProductCancelFeeSchedule
        Shadows Function AddNew() As IProductCancelFeeSchedule

        Function Add(ByVal Item As IProductCancelFeeSchedule) As Int32
        Shadows Sub Remove(ByVal Item As IProductCancelFeeSchedule)
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ScheduleId As String)
        ''' <summary>
        ''' Takes the source schedule object, a new ScheduleId and a new description, and returns an
        ''' IProductCancelFeeSchedule. OrganizationId and OrganizationUnitId are not parameters.
        ''' </summary>
        Function CopyCancellationSchedule(ByVal SourceSchedule As IProductCancelFeeSchedule, ByVal NewScheduleId As String, ByVal NewScheduleDescr As String) As IProductCancelFeeSchedule
    End Interface


    ''' <summary>
    ''' Typed list of cancellation fees with three creation shortcuts.
    ''' </summary>
    Public Interface IProductCancelFees
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Int32) As IProductCancelFee

        Function CreateNew() As IProductCancelFee
        Shadows Function AddNew() As IProductCancelFee

        Function Add(ByVal Item As IProductCancelFee) As Int32
        Shadows Sub Remove(ByVal Item As IProductCancelFee)
        ''' <summary>
        ''' Five keys mirror the fee's fields. RateCode is a String here, though it is an ICode with
        ''' a String twin on IProductCancelFee.
        ''' </summary>
        Sub Fill(ByVal ProductId As Long, ByVal RateStructure As String, ByVal RateCode As String, ByVal CurrencyCode As String, ByVal EffectiveBeginDate As Date)
        ''' <summary>
        ''' The three overloads drop RateStructure and RateCode, then CurrencyCode. With Option
        ''' Strict On, a call such as CreateNewCancelFee("USD", beginDate, 25D) matches only the
        ''' currency overload, because a String cannot silently become the Date that the shortest
        ''' form expects. IsFeePercentage then defaults to False.
        ''' </summary>
        Function CreateNewCancelFee(ByVal RateStructure As String, ByVal RateCode As String, ByVal CurrencyCode As String, ByVal BeginDate As Date, ByVal CancelFee As Decimal, Optional ByVal IsPercentageFee As Boolean = False) As IProductCancelFee
        Function CreateNewCancelFee(ByVal CurrencyCode As String, ByVal BeginDate As Date, ByVal CancelFee As Decimal, Optional ByVal IsFeePercentage As Boolean = False) As IProductCancelFee
        Function CreateNewCancelFee(ByVal BeginDate As Date, ByVal CancelFee As Decimal, Optional ByVal IsFeePercentage As Boolean = False) As IProductCancelFee
    End Interface

#End Region

#Region "ProductCategory"

    ''' <summary>
    ''' Typed list of category records for a product.
    ''' </summary>
    Public Interface IProductCategories
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Int32) As IProductCategory

        Function CreateNew() As IProductCategory
        Shadows Function AddNew() As IProductCategory

        Function Add(ByVal Item As IProductCategory) As Int32
        Shadows Sub Remove(ByVal Item As IProductCategory)

        ''' <summary>
        ''' Fill is keyed by a ProductCategoryId, not by ProductId.
        ''' </summary>
        Sub Fill(ByVal ProductCategoryId As Long)

    End Interface

    ''' <summary>
    ''' One category assignment for a product. It holds its own id, the product id and a coded
    ''' category, and exposes subcategories and a linked resource.
    ''' </summary>
    Public Interface IProductCategory
        Inherits IBusinessObject

        Property ProductCategoryId As Long
        Property ProductId As Long
        Property Category As ICode
        Property CategoryString As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As Long

        ''' <summary>
        ''' SubCategories, Subsystem and Product are read-only, so only the ids, the category code
        ''' and the ResourceId are writable through this interface.
        ''' </summary>
        ReadOnly Property SubCategories As IProductSubCategories
        ReadOnly Property Subsystem As String
        ReadOnly Property Product As IProduct

        ''' <summary>
        ''' ResourceId is the writable Long, and ResourceInfo is the read-only IApplicationResource
        ''' object.
        ''' </summary>
        Property ResourceId As Long
        ReadOnly Property ResourceInfo As IApplicationResource

    End Interface

#End Region

End Namespace
