' Declares the contract for one order line: its stored fields, read-only links to related records
' and child collections, computed flags and balances, and the operations declared to price,
' validate, split, transfer, renew, adjust and write off the line. A caller holding an
' IOrderDetail reaches the order through OrderMaster or ParentOrderMaster. It reaches other lines
' through ParentDetail, RelatedLines and OriginalOrderDetail, and child data through the
' collection properties. Money appears in Base, Actual and Display families, and most coded fields
' appear twice, once as an ICode and once as a String. The Imports let enumeration types from
' these three namespaces appear unqualified in the signatures.
Imports CALNENIX.Enumerations.AccountingInfo
Imports CALNENIX.Enumerations.OrderInfo
Imports CALNENIX.Enumerations.ProductInfo

Namespace OrderInfo
    ''' <summary>
    ''' Every class that Implements this interface must supply every member declared here plus those
    ''' of IBusinessObject. Adding, removing or re-typing a member therefore breaks each
    ''' implementation and each caller compiled against the old shape, so such changes have to go
    ''' out together with all implementers. Through Inherits, an IOrderDetail can be passed anywhere
    ''' an IBusinessObject is expected.
    ''' </summary>
    Public Interface IOrderDetail
        Inherits CALNENIX.API.Core.IBusinessObject

        ''' <summary>
        ''' The order number is a String while the line number is an Int32. The same
        ''' String-plus-Int32 pairing recurs in OriginalOrderNumber with OriginalOrderLineNumber, in
        ''' the TransferFromOrder and TransferToOrder pairs, and in the LinkedOrderNo and
        ''' LinkedOrderLineNo parameters further down.
        ''' </summary>
        Property OrderNumber As String
        Property OrderLineNumber As Int32
        ''' <summary>
        ''' Date properties in this interface use the value type Date rather than a nullable Date,
        ''' so they have no null state. An unset value reads as Date.MinValue, and Is Nothing cannot
        ''' be applied to them, so any test for a missing date must compare against that default.
        ''' </summary>
        Property OrderDate As Date
        ''' <summary>
        ''' Int64 is the same type as Long, so ProductId values pass unchanged to the members below
        ''' that declare Long parameters, such as AddBoothShare, FetchInventoryDetails and
        ''' IsExistingPremium.
        ''' </summary>
        Property ProductId As Int64
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property ParentProduct As String
        Property ProductCode As String
        Property Subsystem As String
        ''' <summary>
        ''' Coded fields come in pairs: an ICode property, and a String property with the same stem
        ''' plus String, as with ProductTypeCode and ProductTypeCodeString. The interface lets
        ''' callers set either one and declares nothing that ties the two together, so code that
        ''' changes one form should check what the implementation does to the other before relying
        ''' on both.
        ''' </summary>
        Property ProductTypeCode As CALNENIX.API.Core.ICode
        Property ProductTypeCodeString As String
        ''' <summary>
        ''' These are value-type Int32, so a line with no related, original or level number reads 0,
        ''' never Nothing.
        ''' </summary>
        Property RelatedLineNumber As Int32
        Property OriginalOrderLineNumber As Int32
        Property LineLevel As Int32
        Property InvoiceNumber As String
        Property InvoiceDate As Date
        Property Batch As String
        Property DueDate As Date
        Property PackageFlag As Boolean
        Property PackageProductId As Int64
        Property PricingCurrencyCode As String
        Property PriceBeginDate As Date
        Property LineStatusCode As CALNENIX.API.Core.ICode
        Property LineStatusCodeString As String
        Property LineStatusDate As Date
        Property LineStatusReasonCode As CALNENIX.API.Core.ICode
        Property LineStatusReasonCodeString As String
        Property PayPriority As Int32
        ''' <summary>
        ''' A ship-to customer is given by two values, a String master id and an Int32 sub id. The
        ''' same pair shape is used for the solicitor and for the MasterCustomerId and SubCustomerId
        ''' parameters of CreateMembershipAssociate, CreateSpaceCreditRecord and the space-credit
        ''' transfers. AddBoothShare takes it as shareShipMasterCustomerId and
        ''' shareShipSubCustomerId.
        ''' </summary>
        Property ShipMasterCustomerId As String
        Property ShipSubCustomerId As Int32
        Property ShipAddressId As Int64
        Property ShipAddressTypeCode As CALNENIX.API.Core.ICode
        Property ShipAddressTypeCodeString As String
        Property AgencyReference As String
        Property FulfillStatusCode As CALNENIX.API.Core.ICode
        Property FulfillStatusCodeString As String
        Property FulfillDate As Date
        ''' <summary>
        ''' Requested and ordered quantities are Int64, but ReturnedQuantity, AvailableQuantity,
        ''' ComponentQuantity and the NewQuantity parameter of SplitCurrentOrderDetail are Int32.
        ''' Moving a value from here into those needs a narrowing conversion, which must be explicit
        ''' under Option Strict. CInt throws OverflowException for any value above 2,147,483,647,
        ''' for example an OrderQuantity of 3,000,000,000.
        ''' </summary>
        Property RequestedQuantity As Int64
        Property OrderQuantity As Int64
        ''' <summary>
        ''' Amounts come in families that share a stem: BaseUnitPrice here, ActualUnitPrice and
        ''' DisplayUnitPrice further down. The taxable price, discount, extended amount, adjustment
        ''' and cancellation amount follow the same pattern. Each member of a family is separately
        ''' settable. SetBaseAmount and SetInvoiceAmount take a property name, while
        ''' SetDisplayAmountValues takes a CurrencyToDisplay mode.
        ''' </summary>
        Property BaseUnitPrice As Decimal
        Property BaseUnitPriceTaxable As Decimal
        Property BaseUnitDiscount As Decimal
        Property BaseExtendedAmount As Decimal
        Property BaseAdjustment As Decimal
        Property TaxableFlag As Boolean
        ''' <summary>
        ''' Tax has several Base and Actual pairs: BaseTaxAmount and ActualTaxAmount here, and later
        ''' ship tax, sales tax and VAT tax pairs. Each has a matching Display member:
        ''' DisplayTaxAmount, DisplayShipTaxAmount, DisplaySalesTaxAmount and DisplayVatTaxAmount.
        ''' </summary>
        Property BaseTaxAmount As Decimal
        Property ActualTaxAmount As Decimal
        Property TaxCategoryCode As CALNENIX.API.Core.ICode
        Property TaxCategoryCodeString As String
        Property VATCategoryCode As CALNENIX.API.Core.ICode
        Property VATCategoryCodeString As String
        Property VATPct As Decimal
        Property ProductDiscountId As String
        Property ShipViaCode As CALNENIX.API.Core.ICode
        Property ShipViaCodeString As String
        Property TrackingNumber As String
        Property BaseShipAmount As Decimal
        Property ActualShipAmount As Decimal
        Property BaseTotalAmount As Decimal
        Property ActualTotalAmount As Decimal
        Property BaseCancellationAmount As Decimal
        Property Xrate As Decimal
        Property XrateDate As Date
        Property Comments As String
        Property CommentsOnInvoiceFlag As Boolean
        Property Description As String
        Property InitialBeginDate As Date
        Property CycleBeginDate As Date
        Property CycleEndDate As Date
        Property RenewalCreatedFlag As Boolean
        Property RenewalNoticeCount As Int32
        Property ARAccount As String
        Property PplAccount As String
        Property StartIssue As Int64
        Property EndIssue As Int64
        Property StartSupplement As Int64
        Property EndSupplement As Int64
        Property BackIssuesFlag As Boolean
        Property RecognitionStatusCode As CALNENIX.API.Core.ICode
        Property RecognitionStatusCodeString As String
        Property GraceDate As Date
        Property InvoiceMethodCode As CALNENIX.API.Core.ICode
        Property InvoiceMethodCodeString As String
        Property InvoicePrintDate As Date
        Property InvoicePostedFlag As Boolean
        Property ManualDiscountFlag As Boolean
        Property ShippingProcessId As Int64
        Property AlwaysRenewFlag As Boolean
        Property RMANumber As Int64
        Property ShipDate As Date
        Property ProrateFlag As Boolean
        Property DuesScheduleId As String
        Property Campaign As String
        Property Fund As String
        Property Appeal As String
        Property SolicitorTeam As CALNENIX.API.Core.ICode
        Property SolicitorTeamString As String
        Property SolicitorMasterCustomer As String
        Property SolicitorSubCustomer As Int32
        Property AppealActivityCode As CALNENIX.API.Core.ICode
        Property AppealActivityCodeString As String
        Property OriginalShipAddressId As Int64
        Property OriginalShipAddressTypeCode As CALNENIX.API.Core.ICode
        Property OriginalShipAddressTypeCodeString As String
        Property AllowPaymentFlag As Boolean
        Property ReturnedQuantity As Int64
        Property RenewToCCFlag As Boolean
        Property ManualShipFlag As Boolean
        Property PayFrequencyCode As CALNENIX.API.Core.ICode
        Property PayFrequencyCodeString As String
        Property AutoPayMethodCode As CALNENIX.API.Core.ICode
        Property AutoPayMethodCodeString As String
        ''' <summary>
        ''' Audit and concurrency values have getters only, so a caller holding the interface cannot
        ''' set who added or changed the line, when, or the ConcurrencyId.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Int64
        Property LineTypeCode As CALNENIX.API.Core.ICode
        Property LineTypeCodeString As String
        Property RenewalDateNextOrder As Date
        Property RenewalDateThisOrder As Date
        Property OriginalOrderNumber As String

        ''' <summary>
        ''' Child collections and related records from here on are exposed without setters, so a
        ''' caller cannot replace the collection object through this interface. Changes go through
        ''' the members the returned object offers, or through the Add, Remove and Create methods
        ''' declared further down.
        ''' </summary>
        ReadOnly Property OrderFundRaisingDetail() As IOrderFundRaisingDetail
        ReadOnly Property OrderTransactions() As AccountingInfo.IARTransactions
        ReadOnly Property FacilityOrderDetails() As FacilityInfo.IFacilityOrderDetails
        ReadOnly Property FacilityOrderDetailFoods() As FacilityInfo.IFacilityOrderDetailFoods
        ReadOnly Property FacilityOrderDetailOptions() As FacilityInfo.IFacilityOrderDetailOptions
        ReadOnly Property AddressHistories() As IOrderAddressHistories
        ReadOnly Property Badges() As IOrderDetailBadges
        ReadOnly Property CCInfo() As IOrderDetailCCInfo
        ReadOnly Property MembershipAssociates() As IOrderMembershipAssociates
        ReadOnly Property MembershipSubscriptions() As IOrderMembershipSubscriptions
        ReadOnly Property PaymentSchedules() As IOrderPaymentSchedules
        ReadOnly Property ExhibitionBoothContacts() As IOrderExhibitionBoothContacts
        ReadOnly Property ExhibitionBoothHistories() As IOrderExhibitionBoothHistories
        ReadOnly Property ExhibitionBoothProducts() As IOrderExhibitionBoothProducts
        ReadOnly Property SubscriptionIssueFulfillments() As SubscriptionInfo.ISubscriptionIssueFulfillments
        ReadOnly Property ExhibitionSpaceCredits() As ExhibitionInfo.IExhibitionSpaceCredits

        Property DeferredReceiptNumber As Int64
        Property DeferredCCAuthorization As String
        Property DeferredCCAuthExpDate As Date
        Property ConfirmationDate As Date
        Property RecurringCode As CALNENIX.API.Core.ICode
        Property RecurringCodeString As String
        Property AttendanceFlag As Boolean
        Property GradeCode As CALNENIX.API.Core.ICode
        Property GradeCodeString As String
        Property ExamId As Int64
        Property Password As String
        Property RevenueDistributionBeginDate As Date
        Property AgencyUnitDiscount As Decimal
        Property BlockSalesTaxFlag As Boolean
        Property LineCompleteFlag As Boolean
        Property AdvertisingMediaCode As String
        Property AdvertisingScheduleId As String
        Property SalesCommissionPercent As Decimal

        ReadOnly Property HotelReservationMasters() As MiscellaneousInfo.IHotelReservationMasters

        ReadOnly Property DetAdvertisingProductServices() As IOrderDetAdvertisingProductServices
        ReadOnly Property EftInfo() As IOrderDetailEftInfo
        ReadOnly Property SalesReps() As IOrderDetailSalesReps

        ''' <summary>
        ''' The product, ship customer and ship address objects are read-only. Their keys are
        ''' settable above: ProductId, ShipMasterCustomerId with ShipSubCustomerId, and
        ''' ShipAddressId. Through this interface a caller therefore points the line at a different
        ''' product, customer or address by changing the key, not the object.
        ''' </summary>
        ReadOnly Property Product() As ProductInfo.IProduct
        ReadOnly Property ShipCustomer() As CustomerInfo.ICustomer
        ReadOnly Property ShipAddress() As CustomerInfo.ICustomerAddress
        ''' <summary>
        ''' ArrayList holds items typed as Object, so every reader must cast each element. With
        ''' Option Strict On the cast must be written out, and an element of an unexpected type
        ''' fails only at run time with InvalidCastException. SubstitutePoductList below has the
        ''' same shape.
        ''' </summary>
        Property DetailQualifiedRateStructures() As ArrayList
        Property IgnoreDefaultShipVia() As Boolean
        Property IsProrationRequired() As Boolean
        Property IsBoothSizeChanged() As Boolean
        Property IsDirectPriceUpdate() As Boolean
        Property IsDiscountOverridable() As Boolean
        Property PaidAmount() As Decimal
        Property IsDiscountManuallyChanged() As Boolean
        Property ActualMembershipEndDate() As Date
        ReadOnly Property IsRecordTypeDonation() As Boolean
        Property NoOfAssociatesAllowed() As Int32
        ReadOnly Property TranscriptCustomerControls() As TranscriptInfo.ITranscriptCustomerControls
        Property PackageDiscount() As Decimal
        Property PreventRecursion() As Boolean
        Property CurrencyCode() As String
        Property BinLocation() As String
        ReadOnly Property CertificationDetails() As CertificationInfo.ICertificationCustomerCertifications
        ''' <summary>
        ''' These pricing members take no arguments, so everything they work from must already be
        ''' set on the line or be reachable from it. They report through the Boolean result alone
        ''' and declare no other output.
        ''' </summary>
        Function ComputePricing() As Boolean
        Function SetAdvertisingPrice() As Boolean
        Function SetMembershipPrice() As Boolean
        Function SetSubscriptionPrice() As Boolean
        Function SetExhibitionPrice() As Boolean
        Function SetDefaultValues() As Boolean
        ''' <summary>
        ''' Unlike the neighbouring Set members, SetDetailKeys takes an argument, an Int32 named
        ''' LineTypeAdded, which the caller must supply.
        ''' </summary>
        Function SetDetailKeys(ByVal LineTypeAdded As Int32) As Boolean
        Sub SetFundValues()
        Function SetExhibitionValues() As Boolean
        Function SetInventoryValues() As Boolean
        Function SetMembershipValues() As Boolean
        Sub SetQualifiedStructuresForCustomer()
        Sub SetSubscriptionValues()
        Sub RemovePaymentSchedule()

        ''' <summary>
        ''' Like most On...Change members in this interface, these take no new value, so whatever
        ''' they react to has to be read from the line itself. Only OnCycleBeginDateChange,
        ''' OnCycleEndDateChange and the OnMarketCodeChange overload with IsCalledFromOrderMaster
        ''' receive an argument.
        ''' </summary>
        Function OnKeyCodeChange() As Boolean
        Function OnCampaignChange() As Boolean
        Function OnAppealChange() As Boolean
        Function OnFundChange() As Boolean
        Function OnAgencyUnitDiscountChange() As Boolean

        ReadOnly Property IsMeetingAlreadyRegistered() As Boolean
        ReadOnly Property IsCertificationExists() As Boolean

        ReadOnly Property IsWaitListingRequired() As Boolean
        ReadOnly Property SubstitutePoductList() As ArrayList
        ReadOnly Property IsBadgeCreationReqd() As Boolean
        ReadOnly Property ComponentQuantity() As Int32
        ReadOnly Property IsPricingRequired() As Boolean
        ReadOnly Property IsShortPayReject() As Boolean
        ReadOnly Property IsPrerequisiteProductFulfilled() As Boolean
        ReadOnly Property IsPrerequisiteORProductFulfilled() As Boolean
        ReadOnly Property IsRequiredProductFulfilled() As Boolean
        ReadOnly Property PaidBadgeList() As Core.ICodeList
        ReadOnly Property IsRepeatedProductExists() As Boolean
        ReadOnly Property RepeatedEventName() As String

        ReadOnly Property IsSessionConflictExists() As Boolean
        ReadOnly Property IsSalesRepExists() As Boolean
        ReadOnly Property IsMeetingQuantityValid() As Boolean
        ReadOnly Property IsFulfillStatusCodeChangeValid() As Boolean
        ReadOnly Property IsIssueDefinitionValid() As Boolean
        ReadOnly Property IsQuantityChangeValid() As Boolean
        ReadOnly Property IsProductValid() As Boolean

        Property ParentLineNo() As Int32
        ''' <summary>
        ''' IOrderDetail refers to itself here, in OriginalOrderDetail, and in the IOrderDetail
        ''' parameters and results below, so lines can be chained to other lines. A line must never
        ''' become its own ancestor through ParentDetail, or any loop that follows ParentDetail
        ''' upward would never end.
        ''' </summary>
        Property ParentDetail() As IOrderDetail
        ReadOnly Property RateCodeItem() As ProductInfo.IProductRateCode
        Property IsPayFrequencyChanged() As Boolean
        ReadOnly Property SubSystemPriority() As Int32
        ''' <summary>
        ''' OrderMaster has a setter while ParentOrderMaster further down is read-only. Both return
        ''' IOrderMaster, and the interface states no rule that the two must be the same object.
        ''' </summary>
        Property OrderMaster() As IOrderMaster
        ReadOnly Property IsBetterRateStructureAvailable() As Boolean
        Property AvailableQuantity() As Int32
        ReadOnly Property IsCustomerActive() As Boolean
        ReadOnly Property IsBackOrderRequired() As Boolean
        Property PriceItem() As ProductInfo.IProductPricing
        ReadOnly Property IsMemberShipAlreadyPurchased() As Boolean
        ReadOnly Property IsSalesRepValid() As Boolean
        ReadOnly Property FundRaisingAppeal() As FundRaisingInfo.IFundRaisingAppeal
        ReadOnly Property IsExhibitionAlreadyRegistered() As Boolean
        ReadOnly Property IsBoothAvailable() As Boolean
        Property BoothNumber() As String
        ReadOnly Property Productbooth() As ExhibitionInfo.IExhibitionProductBooth
        Property BoothLength() As Decimal
        Property BoothWidth() As Decimal
        Property BoothLocation() As String
        Property BoothAdjustmentSqUnits() As Decimal
        ReadOnly Property ShowProduct() As ProductInfo.IProduct
        ReadOnly Property Receipts() As AccountingInfo.IARReceipts
        ReadOnly Property CanCreateHotelReservationBridge() As Boolean
        ReadOnly Property CanManageHotelReservation() As Boolean

        ''' <summary>
        ''' Display amounts are settable and separate from the Base and Actual values they sit
        ''' beside. SetDisplayAmountValues takes a CurrencyToDisplay value as its only input.
        ''' </summary>
        Property DisplayTotalAmount() As Decimal
        Property DisplayUnitPrice() As Decimal
        Property DisplayUnitPriceTaxable() As Decimal
        Property DisplayUnitDiscount() As Decimal
        Property DisplayExtendedAmount() As Decimal
        Property DisplayAdjustment() As Decimal
        Property DisplayCancellationAmount() As Decimal
        Property DisplayShipAmount() As Decimal
        Property DisplayAgencyUnitDiscount() As Decimal
        Property DisplayShipTaxAmount() As Decimal
        Property DisplaySalesTaxAmount() As Decimal
        Property DisplayTaxAmount() As Decimal
        Property DisplayVatTaxAmount() As Decimal
        Property DisplayCouponAmount() As Decimal
        Property DisplaySpaceCredit() As Decimal
        Property DisplayTradeForService() As Decimal
        Property AgencyDiscountPercent As Decimal
        Property BaseShipTaxAmount As Decimal
        Property ActualShipTaxAmount As Decimal
        Property ManualRateOverrideFlag As Boolean

        Property CouponCode() As String
        Property BaseCouponAmount() As Decimal
        Property ActualCouponAmount() As Decimal
        ReadOnly Property IsFulfilledStandingOrderComponentAvailable As Boolean
        ReadOnly Property Coupon() As IOrderCoupon
        ReadOnly Property IsCouponValid() As Boolean

        Property BaseSalesTaxAmount As Decimal
        Property ActualSalesTaxAmount As Decimal
        Property BaseVatTaxAmount As Decimal
        Property ActualVatTaxAmount As Decimal
        ''' <summary>
        ''' Coupon, space-credit and trade-for-service money follow the same Base and Actual
        ''' pattern. Their display members are DisplayCouponAmount, DisplaySpaceCredit and
        ''' DisplayTradeForService; the last two drop the Amount suffix that the Base and Actual
        ''' names carry.
        ''' </summary>
        Property BaseSpaceCreditAmount As Decimal
        Property ActualSpaceCreditAmount As Decimal
        Property BaseTradeForServiceAmount As Decimal
        Property ActualTradeForServiceAmount As Decimal
        ReadOnly Property IsSkipDiscountWhenCouponApplied As Boolean

        Property CommentsForAdjustment() As String
        Property AccountBeginDate() As Date
        Property RateStructure() As Core.ICode
        Property RateStructureString() As String
        Property RateCode() As Core.ICode
        Property RateCodeString() As String
        Property MarketCode() As String
        Property ListCode() As String
        Property KeyCode() As String
        Function OnQuantityChange() As Boolean
        Function OnProductDiscountIdChange() As Boolean
        ReadOnly Property MarketCodeInfo() As MarketingInfo.IMarketingMarketMaster
        ReadOnly Property ListCodeInfo() As MarketingInfo.IMarketingListMaster
        ReadOnly Property KeyCodeInfo() As MarketingInfo.IMarketingMailMaster

        ReadOnly Property IndentedProductCode() As String
        ReadOnly Property OrderFinancialAnalysis() As Core.IOrderFinancialAnalysis
        ReadOnly Property OrderDetailDistributionSummaryInfo() As IOrderDetailDistributionSummaryViewList

        ReadOnly Property UnitAmount() As Decimal
        ReadOnly Property WriteOffAmount() As Decimal
        ReadOnly Property WriteOffAmountExcludingAdvanceWriteOff() As Decimal
        ReadOnly Property TotalSubProductPrice() As Decimal
        ReadOnly Property TotalSubProductDiscount() As Decimal
        ReadOnly Property TotalSubProductAgencyDiscount() As Decimal
        ReadOnly Property TotalSubProductExtendedPrice() As Decimal
        ReadOnly Property TotalSubProductAdjustment() As Decimal
        ReadOnly Property TotalSubProductTax() As Decimal
        ReadOnly Property TotalSubProductShipping() As Decimal
        ReadOnly Property TotalSubProductCancellationFee() As Decimal
        ReadOnly Property SubProductTotalAmount() As Decimal
        ReadOnly Property SubProductWriteOff() As Decimal
        ReadOnly Property TotalSubProductCouponAmount() As Decimal
        ReadOnly Property LinePaymentsAmount() As Decimal
        ReadOnly Property LineBalanceAmount() As Decimal
        Property IsAdjustment As Boolean

        Property WarehouseId As Core.ICode
        Property WarehouseIdString As String
        ReadOnly Property BoothRequests As ExhibitionInfo.IExhibitionBoothRequests
        ReadOnly Property QualifiedStructure As String

        ReadOnly Property OrderBalanceWriteoff() As Core.IOrderBalanceWriteoff
        Property ProductDescription() As String
        Property ShippingVatCategoryCode As Core.ICode
        Property ShippingVatCategoryCodeString As String
        Property ShippingVatPercentage As Decimal
        Property IsProductQualifiedForBetterPrice() As Boolean
        ' Added New Property
        Property RateStructureQualificationMode As String
        ReadOnly Property TotalPaidBadge() As Int32
        ReadOnly Property IsAmbiguousProduct() As Boolean
        ReadOnly Property IsUnitPriceReadOnly As Boolean
        ReadOnly Property IsUnitDiscountReadOnly As Boolean

        ReadOnly Property CanTransferSubscriptionToDigital() As Boolean
        ReadOnly Property CanTransferSubscriptionToPrint() As Boolean

        ReadOnly Property ProductDiscountList() As ProductInfo.IProductDiscount

        ReadOnly Property GLShippingAccounts() As GeneralLedgerInfo.IGLShippingAccounts
        ''' <summary>
        ''' AdditionalMsg defaults to Nothing. In .NET an optional parameter's default is copied
        ''' into each caller at compile time. Changing a default here, or in IsOrderLineRenewable,
        ''' AddSubProduct, AddPaidBadge, ReplaceIssue or ValidateLineStatusCodeChange, therefore has
        ''' no effect on already-built callers until they are recompiled.
        ''' </summary>
        Function ValidateAdjustment(Optional ByVal AdditionalMsg As String = Nothing) As Boolean
        ' Added IOrderDetailEftRejectedPayment reference to get LIst of records from a view
        ReadOnly Property OrderDetailEftPaymentRejectedList() As IOrderDetailEftRejectedPaymentViewList

        Property TransferFromOrderLineNumber() As Int32
        Property TransferFromOrder() As String
        Property TransferToOrder() As String
        Property TransferToOrderLineNumber() As Int32

        Property ActualUnitPrice As Decimal
        Property ActualUnitPriceTaxable As Decimal
        Property ActualUnitDiscount As Decimal
        Property ActualExtendedAmount As Decimal
        Property ActualAdjustment As Decimal
        Property ActualCancellationAmount As Decimal
        Property ActualAgencyUnitDiscount As Decimal
        Property ManualAgencyDiscountFlag As Boolean
        ReadOnly Property IsProductAndCustomerQualifyForBillMe() As Boolean
        ReadOnly Property IsPORequiredForBillMeProduct() As Boolean
        Property IsBillMe() As Boolean
        ReadOnly Property TotalPaidBadgeUsed() As Int32
        ReadOnly Property TotalPaidBadgesRemaining() As Int32

        ReadOnly Property TotalFreeBadge() As Int32
        ReadOnly Property TotalFreeBadgeUsed() As Int32
        ReadOnly Property TotalFreeBadgeRemaining() As Int32

        ''' <summary>
        ''' The amount and type of an adjustment can be passed to CreateAdjustment as arguments. The
        ''' interface also declares CurrentAdjustmentAmount and TypeOfAdjustment as settable
        ''' properties of the same Decimal and AdjustmentType types, and the declarations alone do
        ''' not say whether one feeds the other.
        ''' </summary>
        Function CreateAdjustment(ByVal Amount As Decimal, ByVal ReasonForAdjustment As String,
                          ByVal TypeOfAdjustment As AdjustmentType) As Boolean
        ReadOnly Property GLAccountMasters() As GeneralLedgerInfo.IGLAccountMasters

        Property CourseCode As String
        Property ExamCode As String
        ReadOnly Property ShipAddressDetailInfo() As CustomerInfo.ICustomerAddressDetail

        ' Transfer line
        Property TransferDate() As Date
        ' Issue Based Subscription
        Property StartIssueInfo As SubscriptionInfo.ISubscriptionIssue
        ''' <summary>
        ''' StartIssueInfo and EndIssueInfo are settable ISubscriptionIssue objects declared beside
        ''' the Int64 StartIssue and EndIssue values near the top, so an issue range can be
        ''' expressed either as numbers or as issue objects.
        ''' </summary>
        Property EndIssueInfo As SubscriptionInfo.ISubscriptionIssue

        ' Business Connect Data Model Enhancements
        ReadOnly Property BoothRequestsByShow As ExhibitionInfo.IExhibitionBoothRequests

        Property SpaceReductionFee() As Decimal
        Property SpaceReductionFeeMessage() As String
        Property AssessSpaceReductionFee() As Boolean
        ReadOnly Property CurrencyInfo() As ApplicationInfo.IApplicationCurrency
        ReadOnly Property ProductBooths As ExhibitionInfo.IExhibitionProductBooths

        Property OriginalBoothNumber As String
        ReadOnly Property IsLineValid As Boolean
        Property IsLineDirty As Boolean
        Property TranscriptCreatedFlag As Boolean
        ReadOnly Property FundInfo() As FundRaisingInfo.IFundRaisingFund
        ReadOnly Property CampaignInfo() As FundRaisingInfo.IFundRaisingCampaign
        ReadOnly Property AppealInfo() As FundRaisingInfo.IFundRaisingAppeal
        ReadOnly Property SolicitorCustomer() As CustomerInfo.ICustomer
        ReadOnly Property SpaceCreditBalance() As Decimal
        Property CurrentAdjustmentAmount() As Decimal
        Property TypeOfAdjustment() As AdjustmentType

        ReadOnly Property OrderAdvertisingDetail() As IOrderAdvertisingDetail
        ReadOnly Property AdvertisingMedia() As AdvertisingInfo.IAdvertisingMedia
        ' Deferred amount property
        ReadOnly Property DeferredAmount() As Decimal
        Property CopyScheduletoSubProducts() As Boolean
        ''' <summary>
        ''' These five balance figures have withSubLine counterparts in the five properties that
        ''' follow, though in a different order. TotalFinalBalance sits here between the payment and
        ''' schedule figures but comes last among its counterparts.
        ''' </summary>
        ReadOnly Property TotalLineCost() As Decimal
        ReadOnly Property PaymentsandRefunds() As Decimal
        ReadOnly Property TotalFinalBalance() As Decimal
        ReadOnly Property FutureBalancebySchedule() As Decimal
        ReadOnly Property CurrentBalanceDuebySchedule() As Decimal
        ReadOnly Property TotalLineCostwithSubLine() As Decimal
        ReadOnly Property PaymentsandRefundswithSubLine() As Decimal
        ReadOnly Property FutureBalancebySchedulewithSubLine() As Decimal
        ReadOnly Property CurrentBalanceDuebySchedulewithSubLine() As Decimal
        ReadOnly Property TotalFinalBalancewithSubLine() As Decimal
        ReadOnly Property SubsystemString() As String
        ReadOnly Property IsMainLine() As Boolean
        ' Rate Card Change Enhancement
        Property IsADVRateCardChanged() As Boolean
        ReadOnly Property FundraisingCredits() As FundRaisingInfo.IFundRaisingCredits
        ReadOnly Property FundraisingTaxCredits() As FundRaisingInfo.IFundRaisingCredits
        ReadOnly Property FundraisingSoftCredits() As FundRaisingInfo.IFundRaisingCredits

        ' Membership dues schedule basis from
        Property DuesScheduleBasisFrom() As Decimal
        Property ConsolidatedAssociateClassAutoCreatedFlag As Boolean
        Property IsAssociateClassProductExists() As Boolean
        ' Add/Create a Meeting Registration
        ReadOnly Property IsConfirmationPrinted() As Boolean
        ReadOnly Property IsMeetingExpired() As Boolean
        Property IsMeetingCapacityOverriden() As Boolean

        ReadOnly Property AssociateClassProducts() As MembershipInfo.IMembershipDuesScheduleDetailAssociates
        ReadOnly Property DCDInfoList() As IOrderDetailECDInfoList
        ReadOnly Property DCDFileDownLoadInfoList() As DigitalContentDeliveryInfo.IDigitalContentDeliverySendLogs
        ReadOnly Property LastDCDFileDownLoad() As DigitalContentDeliveryInfo.IDigitalContentDeliverySendLog
        Property IsResetCACProducts() As Boolean
        Property IsMarkedForDelete() As Boolean

        Property IsAssociateMembersEdited() As Boolean

        Property ShipSalesTerritory() As String

        ReadOnly Property Commissions() As IOrderDetailCommissions
        Property ManualSalesCommissionFlag() As Boolean
        Property ManualAgencyCommissionFlag() As Boolean
        Property AgencyCommissionPercent() As Decimal
        Function OnAgencyCommissionPercentChange() As Boolean
        Function OnManualAgencyCommissionFlagChange() As Boolean
        Function OnSalesCommissionPercentChange() As Boolean
        Property IsShortPayOverriden() As Boolean
        ReadOnly Property IsLineTaxable() As Boolean
        Property IsRecalculatingOnCurrencyLock() As Boolean
        ReadOnly Property ResultingScheduleBalance() As Decimal
        ' Payment Schedule Enhancement
        Property ExpectedDownPayment() As Decimal
        Property ScheduleStartDate() As Date
        Property ScheduleEndDate() As Date
        Property SchedulePeriod() As Int32
        Property ScheduleAmount() As Decimal
        Property IsPaymentScheduleProcessed() As Boolean
        Function OnAgencyDiscountPercentChange() As Boolean
        Property RecalculateAgencyDiscount() As Boolean

        ' Hotel Reservation Bridge (Single line Entry)
        Function GetQualifiedStructure() As String
        Function OnBaseUnitPriceChange() As Boolean
        ''' <summary>
        ''' AddRemovePremiums takes an array of three-item tuples whose parts are known only as
        ''' Item1, Item2 and Item3, typed Long, Boolean and Long. The signature does not name their
        ''' meaning, so the order each caller builds must match what the implementation reads.
        ''' </summary>
        Sub AddRemovePremiums(ByVal ProductTuples() As Tuple(Of Long, Boolean, Long))
        ''' <summary>
        ''' The ProductId parameter has the same name as the ProductId property. VB names are
        ''' case-insensitive and a parameter hides a member of the same name, so inside an
        ''' implementation ProductId means the argument and the line's own value needs Me.ProductId.
        ''' The same applies to Subsystem in IsDiscountForSubsystemRequired and
        ''' GetDefaultLineStatus, to ProductId in FetchInventoryDetails, and to ScheduleStartDate
        ''' and expectedDownPayment in CreatePaymentSchedule.
        ''' </summary>
        Function IsExistingPremium(ByVal ProductId As Int64, ByVal Quantity As Int64) As Boolean

        ReadOnly Property OrderDetailHotels() As IOrderDetailHotels
        ReadOnly Property IsHotelReservationFlag() As Boolean

        Function CheckForPaymentSchedule() As Boolean
        ''' <summary>
        ''' The two overloads differ only in that the shorter one drops Period and
        ''' expectedDownPayment. VB chooses between them by argument count, so a call with two
        ''' arguments binds to the shorter form. Parameters written with neither ByVal nor ByRef are
        ''' passed ByVal.
        ''' </summary>
        Sub CreatePaymentSchedule(Frequency As String, ScheduleStartDate As Date, Period As Integer, expectedDownPayment As Decimal)
        Sub CreatePaymentSchedule(Frequency As String, ScheduleStartDate As Date)
        Sub CreateExhibitionPaymentSchedule()
        Sub CreateMeetingRoomScheduleMaster()

        ' Post to GL by Sales Territory - Receipt Entry
        ReadOnly Property IsAgencyUnitDiscountReadOnly() As Boolean

        ' EDS Information in MBR Order Line
        ReadOnly Property IssuesArchivedFlag() As Boolean

        Function ValidateRoomBlocking() As Boolean
        Function ReCalculateExistingOrderLinePctFee() As Boolean
        Function ComputeSchedulePricing() As Boolean

        ''' <summary>
        ''' CreateMembershipAssociate returns the new IOrderMembershipAssociate rather than a
        ''' Boolean. Unlike most Create members here, it hands the caller the created object
        ''' directly; CreateSpaceCreditRecord is the only other one that does so.
        ''' </summary>
        Function CreateMembershipAssociate(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer) As IOrderMembershipAssociate

        Function RemoveRateCodePackageComponents() As Boolean

        Function AddBoothShare(ByVal boothShareProductId As Long, ByVal shareShipMasterCustomerId As String, ByVal shareShipSubCustomerId As Integer) As Boolean

        Function CopyBoothRequestInformation(ByVal BoothRequestId As Long, ByVal ProductBoothId As Long) As Boolean
        Function IsOrderLineRenewable(Optional ByVal AddValidationIssue As Boolean = False) As Boolean

        Function GetZipLinkedProducts() As String
        Property IsReturnMode() As Boolean
        Property IsWarehouseManuallyChanged() As Boolean
        ReadOnly Property IsOrderLineInvoiced() As Boolean
        ' Business Connect: Order Entry
        Property ManualWarehouseFlag() As Boolean
        ReadOnly Property RoomReservationInfo() As MeetingInfo.IMeetingRoomScheduleMaster
        Property MeetingRoomScheduleMasterId() As Long
        Property FacilityId() As String
        ReadOnly Property FacilityAddressInfo() As CustomerInfo.ICustomerAddress
        ReadOnly Property CanEditPaymentSchedule() As Boolean
        ReadOnly Property PaidAmountInclDefReceipts As Decimal
        ReadOnly Property DisplaySaleAmount As Decimal
        ReadOnly Property IsLineMBRZiplink As Boolean

        ' Replacement Issue Process DataModel
        ReadOnly Property IsReplacementIssueOrderLine As Boolean
        Property SplitFromLineNumber() As Integer

        ''' <summary>
        ''' SplitCurrentOrderDetail returns a separate IOrderDetail. Its new quantity is an Int32
        ''' while OrderQuantity is Int64, so a value taken from OrderQuantity must be narrowed
        ''' first. The new line status is passed as a plain String rather than an ICode.
        ''' </summary>
        Function SplitCurrentOrderDetail(ByVal NewQuantity As Integer, ByVal NewLineStatusCode As String) As IOrderDetail
        Function IsIssueAlreadyFulfilled(ByVal SubProductId As Long) As Boolean
        Function IsAlternateEditionProductValid(ByVal ProductIdToValidate As Long) As Boolean
        Function TerminatePledge() As Boolean

        ReadOnly Property TotalAdjustmentWithSublines As Decimal
        ReadOnly Property TotalWriteoffsWithSubLine As Decimal
        ReadOnly Property PaymentsRefundsandTransfers As Decimal
        ReadOnly Property PaymentsRefundsandTransferswithSubLine As Decimal

        Property EmailNotificationForDigitalSubscriptionFlag As Boolean

        Property TransferPrintDigitalCode As Core.ICode
        Property TransferPrintDigitalCodeString As String

        ReadOnly Property OrderNumberOrderLineNumberString() As String
        ReadOnly Property ParentOrderMaster As IOrderMaster
        ReadOnly Property IsDigitalSubscription As Boolean


        Property RefreshDigitalEmailAddress As Boolean
        Property DigitalSubscriptionEmailAddress As String

        Property CanRecalculatePrice As Boolean

        Function TransferToAlternateEdition() As Boolean
        Function ResetDownloadPermission(ByVal FileId As Long) As Boolean

        Function IsBadgeAddAllowed() As Boolean

        Sub RemoveCCInfo()
        Sub RemoveDDInfo()
        Function OnAutoPayMethodCodeChange() As Boolean
        Property IsAddressChanged() As Boolean
        ReadOnly Property IsEligibleForPaypalPaymentOption As Boolean
        ReadOnly Property LineAndFulfillStatusCode As String
        Property AllowForcedRecalculateDuesAmount() As Boolean
        ReadOnly Property AwardNominee As IOrderDetailAwardNominationView

#Region "Revisit points where recursive calls are made"

        ''' <summary>
        ''' #Region only groups members for the editor and has no effect on the compiled interface
        ''' or on how callers bind to these members.
        ''' </summary>
        ReadOnly Property IsMasterProductLine As Boolean

        ReadOnly Property RelatedLines() As IOrderDetails
        ReadOnly Property DeferredReceipts() As IOrderDeferredReceiptes
        ReadOnly Property PrimaryMeetingLocation As MeetingInfo.IMeetingProductLocation
        ReadOnly Property MeetingRoomDescription As String
        ReadOnly Property MeetingFacilityLocation As String
        ReadOnly Property OriginalOrderDetail As IOrderDetail
        ReadOnly Property TotalTxnAmount As Decimal

        Property CanMoveBackToProforma() As Boolean

        Property CanMoveBackToScheduleFrequency() As Boolean

        ReadOnly Property FundraisingHouseholdSoftCredits() As FundRaisingInfo.IFundRaisingHouseholdCredits
        ReadOnly Property IsDistributedShipChargesNeedProcessing() As Boolean
#End Region

        Property WebShoppingCartItemId As Int64
        ReadOnly Property OrderQuestions() As ApplicationInfo.IApplicationQuestionAnswers
        Property IsCommentsUpdateRequired As Boolean
        Property ReturnComments As String
        Property DisallowOrderLevelDiscountRefetch As Boolean
        Property RequiresDiscountCalculation As Boolean
        ReadOnly Property AuditEnabledSubscriptionProductId As Int64
        Property IsNegativeBaseTotalAdjusted As Boolean
        Property IsShipViaChangedManually As Boolean
        Property ManualDiscountOverrideFlag As Boolean
        Property QualifiedForFreeShipping As Boolean
        Property FreeShippingId As String
        Property BaseCalculatedShipAmount As Decimal
        Property ActualCalculatedShipAmount As Decimal
        Property BaseFreeShipAmount As Decimal
        Property ActualFreeShipAmount As Decimal
        Property IsComponentOutOfStock As Boolean
        ReadOnly Property IsProductEligibleForFreeShipping As Boolean
        Property LineQualifiedForFreeShipping As Boolean
        Property BaseShipSurchargeAmount As Decimal
        Property ActualShipSurchargeAmount As Decimal
        Property DisplayFreeShipAmount As Decimal
        Property DisplayCalculatedShipAmount As Decimal
        Property FreeShippingManuallyAppliedToLine As Boolean
        ''' <summary>
        ''' UpdateableBenefitsOnSave is a read-only List of positional tuples typed Long, Boolean
        ''' and Boolean. As with AddRemovePremiums, the signature does not name each item, so
        ''' readers must use Item1 to Item3 in the order the implementation fills them.
        ''' </summary>
        ReadOnly Property UpdateableBenefitsOnSave() As List(Of Tuple(Of Long, Boolean, Boolean))
        ReadOnly Property ShipCustomerLastFirstName As String
        ReadOnly Property QuestionnaireExist As Boolean
        ReadOnly Property IsShipCustomerMember As Boolean
        ReadOnly Property TaxRatio As Decimal

        ' Discount Suppression by using a coupon
        Function ComputeCouponAmount() As Boolean
        Sub ApplyCouponAmount(ByVal CouponToApply As String)
        ''' <summary>
        ''' WriteOffGeneric returns the same IARTransactions type as OrderTransactions, so the
        ''' caller receives the result as a transactions collection rather than a single entry or a
        ''' Boolean.
        ''' </summary>
        Function WriteOffGeneric(ByVal Amount As Decimal, ByVal TransactionDate As Date, ByVal WriteOffAccount As String, ByVal Comments As String) As AccountingInfo.IARTransactions

        Function ValidateRefundTXN() As Boolean
        Function AddFundraisingCredit(ByVal IsSoftCredit As Boolean) As FundRaisingInfo.IFundRaisingCredit
        Function RemoveFundraisingCredit(ByVal FundRaisingCreditId As Long) As Boolean

        Sub SetConfirmationDateForMeetingLine(ByVal NewDate As Date)

        Function GetCustomerBasisHistory() As CustomerInfo.ICustomerBasisHistory
        Function GetScheduleDetailForBasisValue(BasisValue As Decimal) As MembershipInfo.IMembershipDuesScheduleDetail
        Function AddDCDFiles(ByVal FileIDs As Int64()) As Boolean

        Function IsOrderLineAdjustable() As Boolean

        ' Dues Schedule Amount Recalculation not created for associated member
        Function RecalculateAssociateOrderLines() As Boolean
        Function ComputePricingForCACProduct(ByVal oCACDetail As IOrderDetail) As Boolean
        Function HasLinkedAssociateProduct() As Boolean
        Function RecalculateDuesSchedulePrice() As Boolean
        Function GetScheduleDetailForCustomer() As MembershipInfo.IMembershipDuesScheduleDetail
        Function ReGenerateCACProductLines() As Boolean

        ''' <summary>
        ''' GetSpaceCreditHistory returns an untyped DataSet. Its table and column names are not
        ''' part of this interface, so readers get no compile-time check against them.
        ''' </summary>
        Function GetSpaceCreditHistory() As DataSet

        Function SetCurrencyUnitPrice(ByVal Price As Decimal, ByVal FairMarketPrice As Decimal) As Boolean

        ''' <summary>
        ''' These two handlers receive the proposed Date as NewValue instead of taking no argument
        ''' like the other change handlers, so the caller hands the value in directly.
        ''' </summary>
        Function OnCycleBeginDateChange(ByVal NewValue As Date) As Boolean
        Function OnCycleEndDateChange(ByVal NewValue As Date) As Boolean

        Sub DeleteDetailChildren()
        Function OnBaseAdjustmentChange() As Boolean

        Function IsDiscountForSubsystemRequired(Subsystem As String) As Boolean

        Sub AddMembershipSubscriptions()
        Sub AddFacilityOptionDetails()
        Sub CreateTranscriptRelatedTransactions()
        Sub CreateWaitListedLine()
        Sub SetRateCodeForAdvertising()
        Sub ProRateAmount()
        Function ValidateAndUpdatePaymentSchedule() As Boolean
        Function ValidateLineStatusCodeChange(Optional ByVal IsMasterChange As Boolean = False) As Boolean
        ''' <summary>
        ''' SetPropertyAccess, SetReadOnlyPropertyForAmounts and, further down, SetMKTFieldsReadonly
        ''' each take a Boolean read-only switch. SetReadOnlyPropertiesOnUpdate takes no flag at
        ''' all.
        ''' </summary>
        Sub SetPropertyAccess(ByVal IsReadOnly As Boolean)
        Sub SetAdvertisingValues()
        Function SetMeetingValues() As Boolean
        Function SetCertificationValues() As Boolean
        Sub SetTranscriptValues()
        Function CreateBackOrderLine() As Boolean
        Sub SetReadOnlyPropertiesOnUpdate()
        Sub SetReadOnlyPropertyForAmounts(ByVal IsReadOnly As Boolean)
        Function OnPayFrequencyChange() As Boolean
        Function CreateExhibitionBoothProduct() As Boolean
        Function CreateExhibitionCustomer() As Boolean
        Function CreateBoothHistoryRecords() As Boolean
        Function CreateBoothFeaturedProducts() As Boolean
        ''' <summary>
        ''' ReplaceIssue returns a new IOrderDetail and has three optional parameters. A caller that
        ''' passes only IssueNumberToReplace gets the defaults compiled into its own call, with
        ''' IssueSuplementNo at 0 and SubscriptionIssuesFulfillment at Nothing.
        ''' </summary>
        Function ReplaceIssue(ByVal IssueNumberToReplace As Integer, Optional ByVal IssueSuplementNo As Integer = 0, Optional ByVal ShipVia As String = "", Optional ByVal SubscriptionIssuesFulfillment As SubscriptionInfo.ISubscriptionIssueFulfillment = Nothing) As IOrderDetail
        Function OnRateStructureChange() As Boolean
        Function OnRateCodeChange() As Boolean
        Function OnFulfillStatusChange() As Boolean
        Function OnLineStatusChange() As Boolean
        Function OnBoothSizeChange() As Boolean
        ''' <summary>
        ''' Two overloads share this name, one taking IsCalledFromOrderMaster and one taking
        ''' nothing. A call written without an argument binds to the parameterless form and so never
        ''' passes the flag.
        ''' </summary>
        Function OnMarketCodeChange(ByVal IsCalledFromOrderMaster As Boolean) As Boolean
        Function OnMarketCodeChange() As Boolean
        Function OnShipCustomerChange() As Boolean
        Function OnAddressChange() As Boolean
        Function OnCurrencyChange() As Boolean
        ''' <summary>
        ''' Renew returns an IOrderMaster, a whole order, whereas ReplaceIssue and
        ''' SplitCurrentOrderDetail return single lines.
        ''' </summary>
        Function Renew() As IOrderMaster
        Function GenerateRMANumber() As Long
        Function AssignExhibitionBoothToOrder(ByVal ExhibitionProductBoothId As Long) As Boolean
        Function AssignBoothRequestToOrder(ByVal ExhibitionBoothRequestId As Long) As Boolean
        Function AddSubProduct(Optional ByVal SetRelatedLineNumber As Boolean = False) As Boolean
        Function AddPaidBadge(ByVal BadgeProductCode As String, Optional ByVal NoOfBadges As Integer = 1) As Boolean
        Function PrintMTGBadges(ByVal BadgeSequence As String) As String
        Function PrintXBTBadges(ByVal BadgeSequence As String, ByVal OrgCountryCode As String, ByVal IsBatchReport As String) As String
        Function OnShipViaCodeChange() As Boolean
        ''' <summary>
        ''' CreateSpaceCreditRecord takes eleven positional parameters, several of them Strings such
        ''' as ShowCode, LinkedOrderNo, LinkedShowCode, ActionCode and Comments. Swapping two of
        ''' these still compiles, so calls are safer to read with named arguments, for example
        ''' ShowCode:= and LinkedShowCode:=. TransferSpaceCreditsTo takes the same list in the same
        ''' order without ActionCode.
        ''' </summary>
        Function CreateSpaceCreditRecord(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal ShowCode As String, ByVal LinkedOrderNo As String, ByVal LinkedOrderLineNo As Integer, ByVal LinkedShowCode As String, ByVal TxnDate As Date, ByVal FarTxnFlag As Boolean, ByVal ActionCode As String, ByVal CreditAmount As Decimal, ByVal Comments As String) As ExhibitionInfo.IExhibitionSpaceCredit
        Function TransferSpaceCreditsTo(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal ShowCode As String, ByVal LinkedOrderNo As String, ByVal LinkedOrderLineNo As Integer, ByVal LinkedShowCode As String, ByVal TxnDate As Date, ByVal FarTxnFlag As Boolean, ByVal CreditAmount As Decimal, ByVal Comments As String) As Boolean
        Function AddProductAndServiceToInsertionOrder(ByVal CustomerProduct As CustomerInfo.ICustomerProduct) As Boolean
        Function RemoveProductAndServiceFromInsertionOrder(ByVal DetAdvertisingProductService As IOrderDetAdvertisingProductService) As Boolean
        Function ValidateTransfer() As Boolean
        Function OnAdvertisingRateCardYearChange() As Boolean
        Function GetDefaultRateCode() As String
        Function ValidateCancellationDate() As Boolean
        Function GetProductCurrency() As String
        Function GetPricingRecord() As ProductInfo.IProductPricing
        Function SetPricing() As Boolean
        ''' <summary>
        ''' SetBaseAmount and SetInvoiceAmount pick the target property by a String name, so the
        ''' compiler does not catch a misspelled or renamed property. Passing NameOf(BaseUnitPrice)
        ''' rather than a literal keeps the name checked.
        ''' </summary>
        Sub SetBaseAmount(ByVal PropertyName As String, ByVal Value As Decimal)
        Sub SetInvoiceAmount(ByVal PropertyName As String, ByVal Value As Decimal)
        Sub SetDisplayAmountValues(ByVal DisplayMode As CurrencyToDisplay)
        Function IsBoothValid() As Boolean
        Function CreateHotelReservationBridgeForShipCustomer() As Boolean
        ''' <summary>
        ''' FetchInventoryDetails takes the product id as an argument instead of using the line's
        ''' ProductId implicitly, together with an IsPosFlag switch.
        ''' </summary>
        Function FetchInventoryDetails(ByVal ProductId As Long, ByVal IsPosFlag As Boolean) As InventoriedProductInfo.IInventoryProductDetails
        ''' <summary>
        ''' TransferSpaceCreditsFrom names its parameters for the source side, ShowCodeFrom,
        ''' OrderNoFrom and OrderLineNoFrom, and adds a destination ShowCodeTo. It has several
        ''' String positions close together, so named arguments guard against swapped values here
        ''' too.
        ''' </summary>
        Function TransferSpaceCreditsFrom(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal ShowCodeFrom As String, ByVal OrderNoFrom As String, ByVal OrderLineNoFrom As Integer, ByVal ShowCodeTo As String, ByVal TxnDate As Date, ByVal FarTxnFlag As Boolean, ByVal CreditAmount As Decimal, ByVal Comments As String) As Boolean
        Function IsAssociatesWithinDefinedLimit() As Boolean
        ''' <summary>
        ''' GetPeriodsForSchedule returns Integer, the same type as SchedulePeriod and the Period
        ''' parameter of CreatePaymentSchedule, so its result can be passed on without conversion.
        ''' </summary>
        Function GetPeriodsForSchedule(ByVal PayFreqCode As String) As Integer
        Sub SetMKTFieldsReadonly(ByVal boolReadonly As Boolean)
        Function GetDefaultLineStatus(ByVal Subsystem As String) As String
        Function IsPriceAndRevenueDistributionAvailable(ByVal ProposedDate As Date) As Boolean
        Sub CreateWriteoffReversal()
        Function ComputeMembershipEndDate() As Date
        Function IsFreeShipViaCode() As Boolean
        Sub AddDefaultQuestions()
        ''' <summary>
        ''' SyncQuestionnaire returns a Boolean while AddDefaultQuestions is a Sub with no result.
        ''' Both sit beside the read-only OrderQuestions collection and the QuestionnaireExist flag
        ''' declared earlier.
        ''' </summary>
        Function SyncQuestionnaire() As Boolean

    End Interface
End Namespace
