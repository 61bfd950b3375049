' Contract for one shopping-cart line. It covers the product and its pricing choices, the buyer
' and the ship-to customer, order linkage, renewal and wish-list flags, and meeting, gift and
' questionnaire details. Items are held in IWebShoppingCartItems, whose GetProductInfo,
' GetRateStructureDescription, GetCurrencySymbol and GetRateCodeDescription look up the same kinds
' of values that this item exposes as read-only descriptions. Each item exposes two child
' collections, ShoppingCartBadges and CartItemQuestionnaires, and the members of both have a
' WebShoppingCartItemId property. Audit fields and ConcurrencyId are read-only.
Imports CALNENIX.API.Core
Imports System


Namespace WebInfo

' <summary>
' Provides interface for a business object.
' </summary>
Public Interface IWebShoppingCartItem
    Inherits IBusinessObject

    Property WebShoppingCartItemId() As Long
    ''' <summary>
    ''' RelatedWebShoppingCartItemId uses the same Long key type as WebShoppingCartItemId, so one
    ''' cart line can refer to another.
    ''' </summary>
    Property RelatedWebShoppingCartItemId() As Long
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property ProductId() As Long
    Property UmbrellaOptionProductId() As Long
    Property ComponentProductId() As Long
    Property Amount() As Decimal
    Property RateCode() As String
    Property RateStructure() As String
    Property Quantity() As Integer
    ''' <summary>
    ''' AnonymousUserId is stored beside the MasterCustomerId/SubCustomerId key, so a line has a
    ''' slot for an anonymous identity as well as for a customer key.
    ''' </summary>
    Property AnonymousUserId() As String
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    ''' <summary>
    ''' The ship-to customer has its own key pair, so the ship-to customer can differ from the
    ''' buyer; LabelName/ShipLabelName and CustomerInfos/ShipCustomerInfos follow the same split.
    ''' </summary>
    Property ShipMasterCustomerId() As String
    Property ShipSubCustomerId() As Integer
    Property OrderNumber() As String
    Property OrderLineNumber() As Integer
    Property MarketCode() As String
    Property PayFrequencyCode() As String
    Property DeliveryMethodCode() As String
    Property OptedOutFlag() As Boolean
    Property AlwaysRenewFlag() As Boolean
    Property HasValidScheduledPriceFlag() As Boolean
    Property WishListFlag() As Boolean
    Property AddToOrderFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ''' <summary>
    ''' ConcurrencyId is a String on cart items, badges and questionnaires but a Long on workflows,
    ''' survey questions, survey responses, users and widgets, so code that handles it cannot use a
    ''' single type across these contracts.
    ''' </summary>
    ReadOnly Property ConcurrencyId() As String
    ReadOnly Property ParentProduct() As String
    ReadOnly Property ProductCode() As String
    ReadOnly Property ShortName() As String
    ReadOnly Property LongName() As String
    ReadOnly Property ProductTypeCode() As String
    ''' <summary>
    ''' ListPrice, MemberPrice and YourPrice are read-only; Amount is the only settable Decimal
    ''' money value on this contract.
    ''' </summary>
    ReadOnly Property ListPrice() As Decimal
    ReadOnly Property MemberPrice() As Decimal
    ReadOnly Property YourPrice() As Decimal
    ReadOnly Property CurrencyCode() As String
    ReadOnly Property CurrencyLockCode() As String
    ReadOnly Property MaxBadges() As Integer
    ReadOnly Property MaxTickets() As Integer
    ReadOnly Property DirectPriceUpdateFlag() As Boolean
    ReadOnly Property MembersOnlyFlag() As Boolean
    Property LabelName() As String
    Property ShipLabelName() As String
    ''' <summary>
    ''' QualifiedRateStructures is a string of the same kind as the second argument to the
    ''' IWebShoppingCartItems.GetProductInfo overload that takes qualified rate structures.
    ''' </summary>
    Property QualifiedRateStructures() As String
    Property SegmentRuleCode() As String
    Property SegmentQualifier1() As String
    Property SegmentQualifier2() As String
    Property SegmentName() As String
    ReadOnly Property CustomerInfos() As CALNENIX.API.CustomerInfo.ICustomers
    ReadOnly Property ShipCustomerInfos() As CALNENIX.API.CustomerInfo.ICustomers
    Property DCDFileName() As String
    Property DCDFileTitle() As String
    Property DCDFileId() As Long
    ReadOnly Property ShoppingCartTag() As String
    ReadOnly Property InvCountAvailable() As Integer
    ReadOnly Property MTGAvailableCount() As Integer
    ReadOnly Property MTGWaitListAvailableCount() As Integer
    ''' <summary>
    ''' RateCodeDescr and RateStructureDescr are read-only text counterparts of the settable
    ''' RateCode and RateStructure, matching the description lookups on IWebShoppingCartItems.
    ''' </summary>
    ReadOnly Property RateCodeDescr() As String
    ReadOnly Property RateStructureDescr() As String
    Property UmbrellaOption1() As String
    Property UmbrellaOption2() As String
    ''' <summary>
    ''' PreferredCurrency is settable while PreferredCurrencySymbol is read-only;
    ''' IWebShoppingCartItems.GetCurrencySymbol maps a currency code to a symbol in the same way.
    ''' </summary>
    Property PreferredCurrency() As String
    ReadOnly Property PreferredCurrencySymbol() As String
    Property Subsystem() As String
    ''' <summary>
    ''' Badge collection for this line; the IWebShoppingCartItemBadges Fill method takes a single
    ''' Long id.
    ''' </summary>
    ReadOnly Property ShoppingCartBadges() As IWebShoppingCartItemBadges
    Property WorkflowId() As String
    Property WorkflowName() As String
    Property StartDate() As Date
    Property EndDate() As Date
    ReadOnly Property TotalOfYourPrice() As Decimal
    Property ProductURL() As String
    Property ShippableFlag() As Boolean
    ReadOnly Property FacilityMCID() As String
    ReadOnly Property FacilitySCId() As Integer
    ReadOnly Property FaciltiyName() As String
    ReadOnly Property MeetingBadgeConfigId() As Long
    ReadOnly Property SessionRoom() As String
    Property MbrSubBenefitFlag() As Boolean
    Property QuestionnaireWorkflowId() As String
    ReadOnly Property CECreditType() As String
    ReadOnly Property CECredits() As Decimal
    Property AwardNomineeNominationId() As Long

    ReadOnly Property EligibleForFreeShipping() As Boolean
    ''' <summary>
    ''' AppealCode through AnonymousFlag are all settable gift details, and PledgePeriods is an
    ''' Integer count.
    ''' </summary>
    Property AppealCode() As String
    Property PledgePeriods() As Integer
    Property RecurringGiftFlag() As Boolean
    Property TributeTypeCode() As String
    Property InTributeToDescription() As String
    Property ListDonorAs() As String
    Property MatchingGiftCompanyName() As String
    Property MatchingGiftEmployeeName() As String
    Property AnonymousFlag() As Boolean

    ''' <summary>
    ''' Questionnaire answers for this line; the collection's Fill takes both ApplicationQuestionId
    ''' and WebShoppingCartItemId.
    ''' </summary>
    ReadOnly Property CartItemQuestionnaires() As IWebShoppingCartItemQuestionnaires
End Interface
End Namespace
