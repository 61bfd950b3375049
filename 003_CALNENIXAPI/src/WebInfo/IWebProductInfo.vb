' Web-facing product record that gathers catalog, meeting, inventory, subscription, pricing, image
' and page data for one product. Most members are getters. The settable ones are the prices and
' your-price details, three user-defined fields, thresholds, edition flags, ISBNs, several display
' and registration flags, and page text such as the URL and SEO content. It links to other
' namespaces through MeetingProducts, MeetingSessionProductTracks, RelatedCustomers and
' SubProducts, so one product can carry lists of meeting parts, tracks, customers and child
' products.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebProductInfo
	Inherits IBusinessObject

#Region " Properties "
    ''' <summary>
    ''' ProductInfoId is an Integer key separate from the Long ProductId; IWebProductInfoList.Fill
    ''' loads by ProductInfoId.
    ''' </summary>
    ReadOnly Property ProductInfoId() As Integer
    ReadOnly Property ProductId() As Long
    ReadOnly Property OrganizationId() As String
	ReadOnly Property OrganizationUnitId() As String
	ReadOnly Property ProductCode() As String
	ReadOnly Property ParentProduct() As String
	ReadOnly Property Subsystem() As String
	ReadOnly Property ShortName() As String
	ReadOnly Property LongName() As String
	''' <summary>
	''' Codes follow one pattern: an ICode member paired with a String member of the same name plus
	''' "String".
	''' </summary>
	ReadOnly Property ProductTypeCode() As ICode
	ReadOnly Property ProductTypeCodeString() As String
	ReadOnly Property ProductClassCode() As ICode
	ReadOnly Property ProductClassCodeString() As String
	ReadOnly Property CurrencyLockCode() As String
	ReadOnly Property MasterProductFlag() As Boolean
	ReadOnly Property AvailableToOrdersFlag() As Boolean
	''' <summary>
	''' Availability, expiration and ecommerce windows are DateTime values, given as begin and end
	''' pairs where a range applies.
	''' </summary>
	ReadOnly Property AvailableDate() As DateTime
	ReadOnly Property ExpirationDate() As DateTime
	ReadOnly Property MembersOnlyFlag() As Boolean
	ReadOnly Property AddToCartFlag() As Boolean
	ReadOnly Property EcommerceFlag() As Boolean
	ReadOnly Property EcommerceBeginDate() As DateTime
	ReadOnly Property EcommerceEndDate() As DateTime
    ReadOnly Property SmallImageFileName() As String
    ReadOnly Property LargeImageFileName() As String
    ''' <summary>
    ''' Promo and feature each have a flag, a sort Integer and begin and end dates; IsPromotional
    ''' and IsFeatured are separate read-only Booleans further down.
    ''' </summary>
    ReadOnly Property SpecialPromoFlag() As Boolean
	ReadOnly Property SpecialFeatureFlag() As Boolean
	ReadOnly Property SpecialFeatureSort() As Integer
	ReadOnly Property GraphicOnlyFlag() As Boolean
	ReadOnly Property SpecialPromoSort() As Integer
    ReadOnly Property SpecialPromoBeginDate() As DateTime
    ReadOnly Property SpecialPromoEndDate() As DateTime
    ReadOnly Property SpecialFeatureBeginDate() As DateTime
    ReadOnly Property SpecialFeatureEndDate() As DateTime
    ReadOnly Property RequireLoginForPurchaseFlag() As Boolean
	ReadOnly Property AllowBillmeFlag() As Boolean
	ReadOnly Property ProductStatusCode() As ICode
	ReadOnly Property ProductStatusCodeString() As String
	ReadOnly Property ProductStatusDate() As DateTime
    ReadOnly Property WebLongDescription() As String
    ReadOnly Property WebShortDescription() As String
    ReadOnly Property LanguageLong() As String
    ReadOnly Property LanguageShort() As String
    ReadOnly Property RenewableFlag() As Boolean
    ReadOnly Property PackageDiscountPercent() As Decimal
    ReadOnly Property PackageSelectionTypeCode() As ICode
    ReadOnly Property PackageSelectionTypeCodeString() As String
	''' <summary>
	''' Meeting capacity and registrations are Integers, with separate Integer wait-list capacity
	''' and registration counts.
	''' </summary>
	ReadOnly Property MeetingCapacity() As Integer
	ReadOnly Property MeetingRegistrations() As Integer
	ReadOnly Property MeetingStartDate() As DateTime
	ReadOnly Property MeetingEndDate() As DateTime
	ReadOnly Property EnforceMtgInventoryFlag() As Boolean
	ReadOnly Property MeetingLastRegistrationDate() As DateTime
	ReadOnly Property MeetingWaitListCapacity() As Integer
	ReadOnly Property MeetingWaitListRegistrations() As Integer
	ReadOnly Property FacilityMasterCustomer() As String
	ReadOnly Property FacilitySubCustomer() As Integer
	ReadOnly Property MeetingLength() As Integer
	ReadOnly Property MaximumTickets() As Integer
	ReadOnly Property Facilityname() As String
	''' <summary>
	''' InventoryFlag, AllowBackordersFlag and Totalavailableinventory are read-only, while
	''' InventoryLimitedQuantityThreshold and InventoryWebDisplayOutOfStockFlag below are settable.
	''' </summary>
	ReadOnly Property InventoryFlag() As Boolean
	ReadOnly Property AllowBackordersFlag() As Boolean
	ReadOnly Property InvUnitWeight() As Decimal
	ReadOnly Property NextInvReceiptDate() As DateTime
    ReadOnly Property Totalavailableinventory() As Integer
    ''' <summary>
    ''' Only three user-defined fields exist here, and they are settable, whereas the renewal views
    ''' expose five read-only ones.
    ''' </summary>
    Property UserDefinedField1() As String
    Property UserDefinedField2() As String
    Property UserDefinedField3() As String
    ''' <summary>
    ''' List, Member and Yourprice are settable Decimals, apart from the ListPrice, MemberPrice and
    ''' base-currency members below.
    ''' </summary>
    Property List() As Decimal
    Property Member() As Decimal
    Property Yourprice() As Decimal
    ReadOnly Property AllowRecurringGiftFlag() As Boolean
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As Date
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property IsFeatured() As Boolean
    ReadOnly Property IsPromotional() As Boolean
    ''' <summary>
    ''' List and member prices each come as a plain form and an InBaseCurrency form, both settable.
    ''' </summary>
    Property ListPrice() As Decimal
    Property ListPriceInBaseCurrency() As Decimal
    ''' <summary>
    ''' Meeting start and end times are TimeSpan values, separate from the DateTime meeting dates
    ''' above.
    ''' </summary>
    ReadOnly Property MeetingEndTime() As TimeSpan
    ''' <summary>
    ''' MeetingProducts and MeetingSessionProductTracks are typed from MeetingInfo, and
    ''' RelatedCustomers from ProductInfo.
    ''' </summary>
    ReadOnly Property MeetingProducts() As MeetingInfo.IMeetingProducts
    ReadOnly Property MeetingSessionProductTracks() As MeetingInfo.IMeetingSessionProductTracks
    ReadOnly Property MeetingSessionTrackCode() As String
    ReadOnly Property MeetingStartTime() As TimeSpan
    Property MemberPrice() As Decimal
    Property MemberPriceInBaseCurrency() As Decimal
    ReadOnly Property RelatedCustomers() As ProductInfo.IProductRelatedCustomers
    ReadOnly Property StartDate() As Date
    ''' <summary>
    ''' Sub-products come as ICalmedorWebProductViewList, not as this interface's own list type.
    ''' </summary>
    ReadOnly Property SubProducts() As ICalmedorWebProductViewList
    ''' <summary>
    ''' The YourPrice group holds the currency, base-currency amount, max badges, rate code, rate
    ''' structure and schedule id alongside the Yourprice value, and all of them are settable.
    ''' </summary>
    Property YourPriceCurrencyCode() As String
    Property YourPriceInBaseCurrency() As Decimal
    Property YourPriceMaxBadges() As Integer
    Property YourPriceRateCode() As String
    Property YourPriceRateStructure() As String
    Property YourPriceScheduleId() As String
    ''' <summary>
    ''' Two alternate image slots each have read-only large and small file names; their alt text
    ''' members further down are settable.
    ''' </summary>
    ReadOnly Property Alt1LargeImageFileName() As String
    ReadOnly Property Alt1SmallImageFileName() As String
    ReadOnly Property Alt2LargeImageFileName() As String
    ReadOnly Property Alt2SmallImageFileName() As String
    ''' <summary>
    ''' Group sale data is an end date, a display flag and minimum and maximum comparison prices for
    ''' both list and member.
    ''' </summary>
    ReadOnly Property GroupSaleEndDate() As Date
    ReadOnly Property DisplayGroupSalePriceFlag() As Boolean
    ReadOnly Property MinimumGroupListComparisonPrice() As Decimal
    ReadOnly Property MaximumGroupListComparisonPrice() As Decimal
    ReadOnly Property MinimumGroupMemberComparisonPrice() As Decimal
    ReadOnly Property MaximumGroupMemberComparisonPrice() As Decimal
    ReadOnly Property WebShippingMessageCode() As ICode
    ReadOnly Property WebShippingMessageCodeString() As String
    ''' <summary>
    ''' PreorderAvailableDate and DCDPreorderAvailableDate are separate read-only dates.
    ''' </summary>
    ReadOnly Property PreorderAvailableDate() As Date
    Property MeetingLimitedSeatsThreshold() As Integer
    Property InventoryLimitedQuantityThreshold As Integer
    Property InventoryWebDisplayOutOfStockFlag As Boolean
    ''' <summary>
    ''' Print and digital edition flags are settable Booleans, while SubscriptionFrequency is a
    ''' read-only String.
    ''' </summary>
    Property SubscriptionPrintEditionFlag As Boolean
    Property SubscriptionDigitalEditionFlag As Boolean
    ReadOnly Property SubscriptionFrequency As String
    ''' <summary>
    ''' InventoryIsbn and DigitalContentDeliveryIsbn are separate settable Strings.
    ''' </summary>
    Property InventoryIsbn As String
    Property DigitalContentDeliveryIsbn As String
    ReadOnly Property ShoppingCartTag As String
    Property ProductURL As String
    Property EligibleForFreeShipping As Boolean
    Property ShowEmployeesToNonManagersFlag As Boolean
    Property HasSessionsFlag As Boolean
    Property AllowRegistrationOfOthersFlag As Boolean
    ''' <summary>
    ''' SEO text, alt text and PageUrlMask are all settable Strings.
    ''' </summary>
    Property SEOTitleContent As String
    Property SEODescriptionContent As String
    Property SEOTwitterUsername As String
    Property SEOKeywordsContent As String
    Property DefaultImageAltText As String
    Property Alt1ImageAltText As String
    Property Alt2ImageAltText As String
    Property PageUrlMask As String
    ReadOnly Property DCDPreorderAvailableDate() As Date

#End Region

End Interface

End Namespace
