' Declares the catalogue view of one web product, built on Core.IBusinessObject, that pages read
' for names, flags, dates, images, prices, inventory, meeting details and SEO text. Option Strict
' Off applies only to this file. The first block of members is get-only. Most members after it are
' read/write, so an implementer must supply setters for them and callers can overwrite the values.
' Through SubProducts a view holds a list of its own kind, and that list type also filters
' featured and promotional views, so a product tree can be walked by moving between the two
' interfaces.
Option Strict Off

Imports System

Namespace WebInfo

    ''' <summary>
    ''' ICalmedorWebProductView interface
    ''' </summary>
    Public Interface ICalmedorWebProductView
        Inherits Core.IBusinessObject
        ''' <summary>
        ''' Catalogue product view. ProductId is the same Long key that
        ''' ICalmedorWebProductViewList.Fill takes.
        ''' </summary>
        ReadOnly Property ProductId() As Long
        ''' <summary>
        ''' Subsystem is a plain String, while product type, class and status each come as an ICode
        ''' with a String twin.
        ''' </summary>
        ReadOnly Property Subsystem() As String
        ReadOnly Property ShortName() As String
        ReadOnly Property LongName() As String
        ''' <summary>
        ''' ProductTypeCode and ProductTypeCodeString form a pair: an ICode object and a String
        ''' counterpart. The same pairing recurs for class, status, package selection type and web
        ''' shipping message, so code that only compares text can stay on the String side.
        ''' </summary>
        ReadOnly Property ProductTypeCode() As Core.ICode
        ReadOnly Property ProductTypeCodeString() As String
        ReadOnly Property MasterProductFlag() As Boolean
        ReadOnly Property ProductClassCode() As Core.ICode
        ReadOnly Property ProductClassCodeString() As String
        ReadOnly Property AvailableToOrdersFlag() As Boolean
        ''' <summary>
        ''' The date members are Date, not Nullable(Of Date), so a view cannot report "no date" as a
        ''' null. A Date given Nothing holds 1/1/0001 12:00 AM.
        ''' </summary>
        ReadOnly Property AvailableDate() As Date
        ReadOnly Property ExpirationDate() As Date
        ReadOnly Property MembersOnlyFlag() As Boolean
        ReadOnly Property AddToCartFlag() As Boolean
        ReadOnly Property EcommerceFlag() As Boolean
        ReadOnly Property EcommerceBeginDate() As Date
        ReadOnly Property EcommerceEndDate() As Date
        ReadOnly Property SmallImageFileName() As String
        ReadOnly Property LargeImageFileName() As String
        ReadOnly Property SpecialPromoFlag() As Boolean
        ReadOnly Property SpecialFeatureFlag() As Boolean
        ReadOnly Property SpecialFeatureSort() As Integer
        ReadOnly Property GraphicOnlyFlag() As Boolean
        ReadOnly Property SpecialPromoSort() As Integer
        ReadOnly Property SpecialPromoBeginDate() As Date
        ReadOnly Property SpecialPromoEndDate() As Date
        ReadOnly Property SpecialFeatureBeginDate() As Date
        ReadOnly Property SpecialFeatureEndDate() As Date
        ReadOnly Property RequireLoginForPurchaseFlag() As Boolean
        ReadOnly Property AllowBillmeFlag() As Boolean
        ReadOnly Property ProductStatusCode() As Core.ICode
        ReadOnly Property ProductStatusCodeString() As String
        ReadOnly Property ProductStatusDate() As Date
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property ParentProduct() As String
        ReadOnly Property ProductCode() As String
        ReadOnly Property WebLongDescription() As String
        ReadOnly Property WebShortDescription() As String
        ReadOnly Property LanguageLong() As String
        ReadOnly Property LanguageShort() As String
        ''' <summary>
        ''' SubProducts returns ICalmedorWebProductViewList, the collection type that holds this
        ''' view. Each child is again an ICalmedorWebProductView with its own SubProducts, and these
        ''' declarations place no limit on depth.
        ''' </summary>
        ReadOnly Property SubProducts() As ICalmedorWebProductViewList
        ReadOnly Property MeetingProducts() As MeetingInfo.IMeetingProducts
        ReadOnly Property RelatedCustomers() As ProductInfo.IProductRelatedCustomers
        ''' <summary>
        ''' IsFeatured and IsPromotional are get-only Booleans declared separately from
        ''' SpecialFeatureFlag and SpecialPromoFlag. The list's GetFeaturedProducts,
        ''' GetPromotionalProducts and GetFeaturedAndPromotionalProducts each return a list of this
        ''' same view type.
        ''' </summary>
        ReadOnly Property IsFeatured() As Boolean
        ReadOnly Property IsPromotional() As Boolean

        ''' <summary>
        ''' From here on most members are read/write Property declarations, so every implementing
        ''' class needs both Get and Set for them. The get-only ones in this block include
        ''' AllowBackOrdersFlag, the meeting times, StartDate, ratings and group price bounds.
        ''' </summary>
        Property RenewableFlag() As Boolean
        ReadOnly Property AllowBackOrdersFlag() As Boolean
        Property MeetingEndDate() As Date
        Property EnforceMtgInventoryFlag() As Boolean
        ''' <summary>
        ''' FacilityMasterCustomerId (String) and FacilitySubCustomerId (Integer) form a two-part
        ''' customer key. It is the same String/Integer split as MasterCustomerId and SubCustomerId
        ''' on the customer views.
        ''' </summary>
        Property FacilityMasterCustomerId() As String
        Property FacilitySubCustomerId() As Integer
        Property FacilityName() As String
        Property InventoryFlag() As Boolean
        Property MeetingLastRegistrationDate() As Date
        Property MeetingLength() As Integer
        Property NextInvReceiptDate() As Date
        Property MeetingSessionTrackCode() As String
        Property MeetingStartDate() As Date
        Property TotalAvailableInventory() As Integer
        Property InvUnitWeight() As Decimal
        Property MeetingWaitListCapacity() As Integer
        Property MeetingWaitListRegistrations() As Integer
        Property MeetingCapacity() As Integer
        Property MeetingRegistrations() As Integer
        Property CurrencyLockCode() As String
        ''' <summary>
        ''' MeetingStartTime and MeetingEndTime are TimeSpan values, separate from the Date-typed
        ''' MeetingStartDate and MeetingEndDate. Date.Add combines one of each into a single moment:
        ''' a date at midnight plus a TimeSpan of 9 h 30 min gives 9:30 AM that day.
        ''' </summary>
        ReadOnly Property MeetingStartTime() As System.TimeSpan
        ReadOnly Property StartDate() As Date
        ReadOnly Property MeetingEndTime() As System.TimeSpan
        ReadOnly Property MeetingSessionProductTracks() As MeetingInfo.IMeetingSessionProductTracks
        Property UserDefinedField1() As String
        Property UserDefinedField2() As String
        Property UserDefinedField3() As String
        Property MaximumTickets() As Integer
        Property AllowRecurringGiftFlag() As Boolean
        ''' <summary>
        ''' YourPrice, ListPrice and MemberPrice are writable Decimals. Each has an InBaseCurrency
        ''' counterpart declared further down, and YourPrice also carries its rate structure, rate
        ''' code, currency code and schedule as Strings.
        ''' </summary>
        Property YourPrice() As Decimal
        Property YourPriceRateStructure() As String
        Property YourPriceRateCode() As String
        Property YourPriceCurrencyCode() As String
        Property YourPriceScheduleId() As String
        Property YourPriceMaxBadges() As Integer
        Property ListPrice() As Decimal
        Property MemberPrice() As Decimal
        Property PackageDiscountPercent() As Decimal
        ReadOnly Property PackageSelectionTypeCode() As Core.ICode
        ReadOnly Property PackageSelectionTypeCodeString() As String
        Property ListPriceInBaseCurrency() As Decimal
        Property MemberPriceInBaseCurrency() As Decimal
        Property YourPriceInBaseCurrency() As Decimal
        ReadOnly Property AverageRating() As Decimal
        ReadOnly Property RatingCount() As Integer
        ReadOnly Property Alt1LargeImageFileName() As String
        ReadOnly Property Alt1SmallImageFileName() As String
        ReadOnly Property Alt2LargeImageFileName() As String
        ReadOnly Property Alt2SmallImageFileName() As String
        ReadOnly Property GroupSaleEndDate() As Date
        ReadOnly Property DisplayGroupSalePriceFlag() As Boolean
        ''' <summary>
        ''' Each price tier (List, Member, Your) has a writable comparison price and a writable sale
        ''' end Date.
        ''' </summary>
        Property ListComparisonPrice() As Decimal
        Property MemberComparisonPrice() As Decimal
        Property YourComparisonPrice() As Decimal
        Property YourSaleEndDate() As Date
        Property MemberSaleEndDate() As Date
        Property ListSaleEndDate() As Date
        ''' <summary>
        ''' The group minimum and maximum comparison prices are get-only, unlike the writable
        ''' per-tier comparison prices above them.
        ''' </summary>
        ReadOnly Property MinimumGroupListComparisonPrice() As Decimal
        ReadOnly Property MaximumGroupListComparisonPrice() As Decimal
        ReadOnly Property MinimumGroupMemberComparisonPrice() As Decimal
        ReadOnly Property MaximumGroupMemberComparisonPrice() As Decimal
        ReadOnly Property WebShippingMessageCode() As Core.ICode
        ReadOnly Property WebShippingMessageCodeString() As String
        ReadOnly Property PreorderAvailableDate() As Date
        ''' <summary>
        ''' MeetingLimitedSeatsThreshold and InventoryLimitedQuantityThreshold are Integers sitting
        ''' beside MeetingCapacity, MeetingRegistrations and TotalAvailableInventory, which share
        ''' the same type.
        ''' </summary>
        Property MeetingLimitedSeatsThreshold() As Integer
        Property InventoryLimitedQuantityThreshold() As Integer
        Property InventoryWebDisplayOutOfStockFlag() As Boolean
        Property SubscriptionPrintEditionFlag() As Boolean
        Property SubscriptionDigitalEditionFlag() As Boolean
        ReadOnly Property SubscriptionFrequency() As String
        Property InventoryIsbn() As String
        Property DigitalContentDeliveryIsbn() As String
        ReadOnly Property Components() As ProductInfo.IProductComponents
        Property ShoppingCartTag() As String
        Property AllowGroupPurchase() As Boolean
        Property MeetingEventFormat() As String
        Property MeetingLocation() As String
        Property DisplayEmergencyContact() As Boolean
        Property DisplaySpecialNeedsControl() As Boolean
        Property CreateSessionDetailPage() As Boolean
        Property Shippable() As Boolean
        Property MeetingTimeZone() As String
        Property AvailableAsDailyProduct() As Boolean
        Property TimeZoneId() As String
        Property MeetingBadgeConfigMasterId() As Long
        Property DisplayBadgOnWebFlag() As Boolean
        Property BadgeFormat() As String
        Property SessionRoom() As String
        Property TwitterHashtag() As String
        Property AvailableForDailyRatesFlag() As Boolean
        Property QuestionnaireTitle() As String
        Property IsSimpleMeeting() As Boolean
        Property RepeatedEventID() As String
        Property ProductURL() As String
        ReadOnly Property FacilityAddress() As String
        Property WebDisplayRegistrantContactInfoFlag() As Boolean
        ReadOnly Property HasComponents() As Boolean
        ReadOnly Property AreIconsAvailable() As Boolean
        Property CECredit() As String
        Property EligibleForFreeShipping() As Boolean
        Property ShowEmployeesToNonManagersFlag() As Boolean
        Property YourPriceRateCodeDescription() As String
        Property AllowRegistrationOfOthersFlag() As Boolean
        Property SEOTitleContent() As String
        Property SEODescriptionContent() As String
        Property SEOTwitterUsername() As String
        Property SEOKeywordsContent() As String
        Property DefaultImageAltText() As String
        Property Alt1ImageAltText() As String
        Property Alt2ImageAltText() As String
        Property PageUrlMask() As String
        ''' <summary>
        ''' DCDPreorderAvailableDate is a get-only Date declared separately from
        ''' PreorderAvailableDate.
        ''' </summary>
        ReadOnly Property DCDPreorderAvailableDate() As Date
    End Interface

End Namespace
