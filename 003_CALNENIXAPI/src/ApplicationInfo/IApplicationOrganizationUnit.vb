' Declares the contract an organization unit business object exposes. It covers a two-part key and
' scalar settings such as flags, GL account strings, status, tax and credit codes. It adds
' read-only audit fields and many read-only related collections typed from the imported
' namespaces. It also declares operations for copying setup, uploading transcript data, fund
' giving analysis and price summaries. Most code settings are declared twice, as an ICode and as a
' String companion named the same plus String. The interface fixes signatures only and declares no
' call order between its members.
Imports CALNENIX.API.Core
Imports CALNENIX.API.AdvertisingInfo
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.CertificationInfo
Imports CALNENIX.API.ExhibitionInfo
Imports CALNENIX.API.FundRaisingInfo
Imports CALNENIX.API.GeneralLedgerInfo
Imports CALNENIX.API.LockBoxInfo
Imports CALNENIX.API.MembershipInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MarketingInfo
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.MeetingInfo
Imports CALNENIX.API.CallCenterInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.SecurityInfo
Imports CALNENIX.API.MiscellaneousInfo
Imports CALNENIX.API.TranscriptInfo
Imports CALNENIX.API.ReportingInfo
Imports CALNENIX.API.PersonaSecurityInfo
Imports CALNENIX.API.WebInfo
Imports CALNENIX.API.CreditCardInfo
Imports CALNENIX.API.SubscriptionInfo
Imports CALNENIX.API.AbstractInfo

'************************************************************************************************
Namespace ApplicationInfo
    ''' <summary>
    ''' Inherits IBusinessObject, so an implementer must also supply every member of that base
    ''' interface, and code holding this type can use those members too.
    ''' </summary>
    Public Interface IApplicationOrganizationUnit
        Inherits IBusinessObject

        '*****************************************************
        'Primary Key Properties
        Property OrganizationId() As String

        ''' <summary>
        ''' Both key parts are separate writable Strings, so changing one without the other yields a
        ''' different key pair.
        ''' </summary>
        Property OrganizationUnitId() As String

        '*****************************************************

        Property OrganizationUnitName() As String

        Property ActiveFlag() As Boolean

        ''' <summary>
        ''' The GL account settings from here through UnearnedIncomeAccount are plain Strings. The
        ''' interface places no format or existence rule on them; any check is up to the
        ''' implementer.
        ''' </summary>
        Property PayableAccount() As String

        Property UnappliedReceiptAccount() As String

        Property ReceiptTransferAccount() As String

        Property CurrencyCorrelationAccount() As String

        Property UnearnedIncomeAccount() As String

        ''' <summary>
        ''' Code settings come in pairs: an ICode property and a String property with the same name
        ''' plus String. Both are writable, and the interface does not say which form wins if a
        ''' caller sets them to different values, so set one form consistently per field.
        ''' </summary>
        Property InternalDomesticShipVia() As ICode

        Property InternalDomesticShipViaString() As String

        Property InternalForeignShipVia() As ICode

        Property InternalForeignShipViaString() As String

        Property WebDomesticShipVia() As ICode

        Property WebDomesticShipViaString() As String

        Property WebForeignShipVia() As ICode

        Property WebForeignShipViaString() As String

        Property ShippingCalculationCode() As ICode

        Property ShippingCalculationCodeString() As String

        Property GSTNumber() As String

        Property ClosestWarehouseFlag() As Boolean
        Property UseActivityFlag() As Boolean

        Property UseNotificationFlag() As Boolean

        ''' <summary>
        ''' ImageId is a Long, while the image objects are exposed separately through
        ''' ApplicationImages and ApplicationImage.
        ''' </summary>
        Property ImageId() As Long

        ''' <summary>
        ''' AddedBy, AddedOn, ChangedBy, ChangedOn and ConcurrencyId are ReadOnly, so no caller can
        ''' set them through this interface; only the implementing class can supply their values.
        ''' </summary>
        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        Property SoftCreditToSolicitorFlag() As Boolean

        Property RecalculateCostFlag() As Boolean

        Property DirectInventoryUpdateFlag() As Boolean

        ''' <summary>
        ''' MasterCustomerId as String and SubCustomerId as Integer form a pair. The same two types,
        ''' in that order, reappear as parameters of several ComputeFundGivingAnalysis overloads and
        ''' of the seven-argument AssignValuesForPriceSummary.
        ''' </summary>
        Property MasterCustomerId() As String

        Property SubCustomerId() As Integer

        Property DefaultFinancialAnalysis() As Integer

        ''' <summary>
        ''' Child objects and collections declared ReadOnly cannot be replaced by callers; code can
        ''' only work with the instance returned.
        ''' </summary>
        ReadOnly Property BusinessCardSetup() As IApplicationBusinessCardSetup

        ReadOnly Property EventControls() As IApplicationEventControls

        ReadOnly Property Certifications() As ICertifications

        ''' <summary>
        ''' Seven GL collections sit side by side, each with its own interface type, so code cannot
        ''' treat them as one list.
        ''' </summary>
        ReadOnly Property GLARAccountPairs() As IGLARAccountPairs
        ReadOnly Property GLCashAccounts() As IGLCashAccounts
        ReadOnly Property GLCompanies() As IGLCompanies
        ReadOnly Property GLProductAccountDefaults() As IGLProductAccountDefaults
        ReadOnly Property GLRevenueAccountPairs() As IGLRevenueAccountPairs
        ReadOnly Property GLShippingAccounts() As IGLShippingAccounts
        ReadOnly Property GLSystemAccounts() As IGLSystemAccounts

        ReadOnly Property FundRaisingAppeals() As IFundRaisingAppeals

        ReadOnly Property FundRaisingCampaigns() As IFundRaisingCampaigns

        ReadOnly Property FundRaisingFunds() As IFundRaisingFunds

        ReadOnly Property FundRaisingRecognitionStructures() As IFundRaisingRecognitionStructures

        ReadOnly Property FundRaisingTeams() As IFundRaisingTeams

        ReadOnly Property LockBoxParameter() As ILockBoxParameter

        ReadOnly Property MembershipGroups() As IMembershipGroups

        ReadOnly Property MarketingListMasters() As IMarketingListMasters

        ReadOnly Property CallCenterParameter() As ICallCenterParameter

        ReadOnly Property CallCenterStaffAssignments() As ICallCenterStaffAssignments

        ReadOnly Property OrderDomesticShipCountries() As IOrderDomesticShipCountries

        ReadOnly Property OrderPurchasingGroups() As IOrderPurchasingGroups

        ReadOnly Property OrderSalesTaxes() As IOrderSalesTaxes

        ReadOnly Property OrderShippingMasters() As IOrderShippingMasters

        ReadOnly Property OrderVATTaxes() As IOrderVATTaxes

        ReadOnly Property ProductDiscounts() As IProductDiscounts

        ReadOnly Property ProductQuickPicks() As IProductQuickPicks

        ReadOnly Property RateStructures() As IRateStructures

        ReadOnly Property TranscriptCourses() As ITranscriptCourses

        ReadOnly Property TranscriptExams() As ITranscriptExams

        Property IncludeFooterFlag() As Boolean

        Property EmailFooter() As String

        Property TaxShippingFlag() As Boolean

        ''' <summary>
        ''' The Indiv and Comp credit limits are separate Decimal defaults, and Decimal keeps
        ''' currency amounts free of binary rounding.
        ''' </summary>
        Property DefaultIndivCreditLimit() As Decimal

        Property DefaultCompCreditLimit() As Decimal

        Property CommitInventoryFlag() As Boolean

        Property CommitMeetingInventoryFlag() As Boolean

        Property DefaultAdvertisingAgencyDiscPercent() As Decimal

        Property SegmentControlFlag() As Boolean

        Property WebSegmentControlFlag() As Boolean

        Property SoftCreditToHouseholdFlag() As Boolean

        ReadOnly Property AdvertisingMediaList() As IAdvertisingMediaList

        ReadOnly Property EftInfoList() As IApplicationEftInfoList

        ReadOnly Property Broadcasts() As IApplicationOrganizationUnitBroadcasts

        ReadOnly Property SalesCommissions() As IApplicationOrganizationUnitSalesCommissions

        ReadOnly Property AdvertisingProductDefaults() As IApplicationOrganizationUnitAdvertisingProdDefaults

        Property TaxControl() As ICode

        Property TaxControlString() As String

        ''' <summary>
        ''' ApplicationImages returns a single IApplicationImage, the same type as ApplicationImage
        ''' declared further down.
        ''' </summary>
        ReadOnly Property ApplicationImages() As IApplicationImage

        ReadOnly Property CreditCardReqAnswers() As ICreditCardReqAnswers

        ReadOnly Property CustomerActivities() As ICustomerActivities

        ReadOnly Property CustomerAPVendors() As ICustomerAPVendors

        ReadOnly Property CustomerCreditCards() As ICustomerCreditCards

        ReadOnly Property CustomerCreditInfoList() As ICustomerCreditInfoList

        ReadOnly Property CustomerCurrentMembershipInfoList() As ICustomerCurrentMembershipInfoList

        ReadOnly Property Customers() As ICustomers

        ReadOnly Property ARBatches() As IARBatches

        ReadOnly Property ARTransactions() As IARTransactions

        ReadOnly Property ARVouchers() As IARVouchers

        ReadOnly Property LockBoxMapMasters() As ILockBoxMapMasters

        ReadOnly Property MembershipCounts() As IMembershipCounts

        ReadOnly Property MembershipDuesSchedules() As IMembershipDuesSchedules

        ReadOnly Property MembershipDuesScheduleDetails() As IMembershipDuesScheduleDetails

        ReadOnly Property MarketingMarketMasters() As IMarketingMarketMasters

        ReadOnly Property OrderSalesRepCustomers() As IOrderSalesRepCustomers

        ReadOnly Property OrderMasters() As IOrderMasters

        ReadOnly Property Products() As IProducts

        ReadOnly Property ProductWarehouses() As IProductWarehouses

        ReadOnly Property SecurityUsers() As ISecurityUsers

        ReadOnly Property SecurityUserGroups() As ISecurityUserGroups

        ReadOnly Property TranscriptCustomerControls() As ITranscriptCustomerControls

        ReadOnly Property TranscriptCustomerTranscripts() As ITranscriptCustomerTranscripts

        ReadOnly Property TranscriptPrograms() As ITranscriptPrograms

        ReadOnly Property ReportingRunDates() As IReportingRunDates

        ReadOnly Property ReportingUserSetupList() As IReportingUserSetupList

        ReadOnly Property ExhibitionCustomerValues() As IExhibitionCustomerValues

        ReadOnly Property ExhibitionSpaceCredits() As IExhibitionSpaceCredits

        Property TaxLevelCode() As ICode

        Property TaxLevelCodeString() As String

        Property DefaultBillMeStatusCode() As ICode

        Property DefaultBillMeStatusCodeString() As String

        Property BillMePurchaseOrderRequiredFlag() As Boolean

        Property DefaultSubStatusCode() As ICode

        Property DefaultSubStatusCodeString() As String

        Property DefaultMscStatusCode() As ICode

        Property DefaultMscStatusCodeString() As String

        Property DefaultMembershipStatusCode() As ICode

        Property DefaultMembershipStatusCodeString() As String

        Property DefaultMeetingStatusCode() As ICode

        Property DefaultMeetingStatusCodeString() As String

        Property DefaultInventoryStatusCode() As ICode

        Property DefaultInventoryStatusCodeString() As String

        Property DefaultFundRaisingStatusCode() As ICode

        Property DefaultFundRaisingStatusCodeString() As String

        Property DefaultFacilityStatusCode() As ICode

        Property DefaultFacilityStatusCodeString() As String

        Property DefaultExhibitionStatusCode() As ICode

        Property DefaultExhibitionStatusCodeString() As String

        Property DefaultCertificationStatusCode() As ICode

        Property DefaultCertificationStatusCodeString() As String

        Property DefaultAdvertisingStatusCode() As ICode

        Property DefaultAdvertisingStatusCodeString() As String

        Property GrantHardCreditCode() As ICode

        Property GrantHardCreditCodeString() As String

        Property GrantSoftCreditCode() As ICode

        Property GrantSoftCreditCodeString() As String

        Property NonPledgeCreditCode() As ICode

        Property NonPledgeCreditCodeString() As String

        Property PledgeCreditCode() As ICode

        Property PledgeCreditCodeString() As String

        ''' <summary>
        ''' CustomerNameInfo is a single ICustomer, whereas Customers returns the ICustomers
        ''' collection.
        ''' </summary>
        ReadOnly Property CustomerNameInfo() As ICustomer
        ''' <summary>
        ''' Addresses returns the IApplicationOrganizationUnitAddresses collection, whose Fill takes
        ''' OrganizationId and then OrganizationUnitId.
        ''' </summary>
        ReadOnly Property Addresses() As IApplicationOrganizationUnitAddresses

        Property DefaultECDStatusCode() As ICode

        Property DefaultECDStatusCodeString() As String

        Property CreateBusinessObjectEnvironment() As Boolean

        ReadOnly Property ReceiptTypes() As IARReceiptTypes

        ''' <summary>
        ''' NewCustomerTranscriptInfo has the same type, ITranscriptCustomerTranscripts, as
        ''' TranscriptCustomerTranscripts. The two are separate properties and may return different
        ''' instances.
        ''' </summary>
        ReadOnly Property NewCustomerTranscriptInfo() As ITranscriptCustomerTranscripts

        ReadOnly Property UserOrganization() As IPersonaSecurityOrganizationMember

        ''' <summary>
        ''' CECreditTypeCodeList is an ICodeList, while the upload functions take the CE credit type
        ''' as a plain String.
        ''' </summary>
        ReadOnly Property NewTranscriptUpload() As ITranscriptUploads
        ReadOnly Property CECreditTypeCodeList() As ICodeList

        ''' <summary>
        ''' UploadBatchId is a String, while UploadASCIIFile, ValidateUploadData and
        ''' CreateTranscriptFromUploadData take the batch id as an Integer. Passing this value to
        ''' them needs a conversion, explicit under Option Strict On, and that conversion throws on
        ''' non-numeric text.
        ''' </summary>
        Property UploadBatchId() As String

        ReadOnly Property TranscriptCETypeMappingInfo() As ITranscriptCETypeMappings

        ''' <summary>
        ''' Member donation hard and soft credit codes follow the same ICode/String pairing as the
        ''' grant, pledge and non-pledge credit codes above.
        ''' </summary>
        Property MemberDonationHardCreditCode() As ICode
        Property MemberDonationHardCreditCodeString() As String
        Property MemberDonationSoftCreditCode() As ICode
        Property MemberDonationSoftCreditCodeString() As String


        ''' <summary>
        ''' The flag and MatchingGiftCreationCode are set independently; nothing here requires a
        ''' code when the flag is on.
        ''' </summary>
        Property AutoCreateMatchingGiftPledgeFlag() As Boolean
        Property MatchingGiftCreationCode() As ICode
        Property MatchingGiftCreationCodeString() As String

        ''' <summary>
        ''' PriceSummary is the only price summary member that yields a value, since every
        ''' AssignValuesForPriceSummary overload is a Sub.
        ''' </summary>
        ReadOnly Property PriceSummary() As IPriceSummary
        ReadOnly Property IsADVProdTypeDefaultExisting() As Boolean

        Property PublisherStatementEndMonth() As Integer

        ReadOnly Property SubscriptionAuditHistoryInfo() As ISubscriptionAuditHistories

        ReadOnly Property BPAExportViewList() As IBPAExportViewList
        ReadOnly Property ApplicationImage() As IApplicationImage

        Property DonorTimeFrameCode() As ICode
        Property DonorTimeFrameCodeString() As String
        ''' <summary>
        ''' The threshold is a Decimal amount, and the three Include flags after it are independent
        ''' Booleans, each settable without the others.
        ''' </summary>
        Property MajorDonorThresholdAmount() As Decimal
        Property IncludeSoftCreditsInDonorClassFlag() As Boolean
        Property IncludePledgesInDonorGivingClassFlag() As Boolean
        Property IncludePlannedGivingInDonorGivingClassFlag() As Boolean

        Property AutoAssignSalesTerritoryFlag() As Boolean
        Property AddressTerritorySourceCode() As ICode
        Property AddressTerritorySourceCodeString() As String
        Property SalesTerritoryCustomerTypeCode() As ICode
        Property SalesTerritoryCustomerTypeCodeString() As String
        Property SalesCalculationMethodCode() As ICode
        Property SalesCalculationMethodCodeString() As String

        Property NetSalesSubtractsCouponAmountFlag() As Boolean

        ReadOnly Property WebProductListing() As ICalmedorWebProductViewList
        ReadOnly Property AbstractReviewProcessBases() As IAbstractReviewProcessBases

        ReadOnly Property OrganizationInfo() As IApplicationOrganization

        ReadOnly Property FundEventAccounts() As IFundRaisingEventAccounts
        ReadOnly Property FundRaisingEventMasters() As IFundRaisingEventMasters
        ReadOnly Property EventTeamLinkView() As IFundRaisingEventTeamLinkViewList

        Property MarketingListCode() As String
        ''' <summary>
        ''' MarketingListDetails is writable, unlike every other collection on this interface, so a
        ''' caller can replace the instance itself. MarketingListCode is a plain String set
        ''' separately.
        ''' </summary>
        Property MarketingListDetails() As IMarketingListDetails

        ReadOnly Property AuctionItems() As IFundRaisingAuctionItemViewList

        ReadOnly Property EventDefaultMaps() As IFundRaisingEventDefaultMaps

        Property DefaultPackageStatusCode() As ICode
        Property DefaultPackageStatusCodeString() As String

        ''' <summary>
        ''' SetCurrentECommerceBatch returns IARBatches, the same type as the ARBatches property.
        ''' </summary>
        Function SetCurrentECommerceBatch() As IARBatches

        ''' <summary>
        ''' UpdateBOOrgUnit, CopyAdvSetup and the parameterless CopyNotificationSetup take no
        ''' arguments and return nothing, so whatever they read or change is not visible in their
        ''' signatures.
        ''' </summary>
        Sub UpdateBOOrgUnit()

        Sub CopyTrsUserSetup(ByVal Application As String)

        Sub CopyNotificationSetup()

        ''' <summary>
        ''' This CopyNotificationSetup overload is chosen by its two arguments. EventCode and
        ''' SubSystem are both Strings, so swapping them compiles without error.
        ''' </summary>
        Sub CopyNotificationSetup(ByVal EventCode As String, ByVal SubSystem As String)

        Sub CopyAdvSetup()

        Property SubAuditPersonalQuestion() As String

        Property DefaultMeetingLimitedSeatsThreshold() As Integer

        Property DefaultInventoryLimitedQuantityThreshold() As Integer

        Property DefaultInventoryWebDisplayOutOfStockFlag() As Boolean

        ReadOnly Property ApplicationQuestions() As IApplicationQuestions

        ReadOnly Property Badges() As IMeetingBadgeConfigMasters

        ''' <summary>
        ''' DefaultBadgeId is a read-only Long, separate from the Badges collection beside it.
        ''' </summary>
        ReadOnly Property DefaultBadgeId() As Long

        ''' <summary>
        ''' Twelve CalculateDiscountFor flags follow, one per suffix from CRT to PCK. Each is its
        ''' own Boolean, so adding a suffix means a new property here and in every implementer.
        ''' </summary>
        Property CalculateDiscountForCRT() As Boolean

        Property CalculateDiscountForMBR() As Boolean

        Property CalculateDiscountForMISC() As Boolean

        Property CalculateDiscountForMTG() As Boolean

        Property CalculateDiscountForSUB() As Boolean

        Property CalculateDiscountForTRN() As Boolean

        Property CalculateDiscountForXBT() As Boolean

        Property CalculateDiscountForADV() As Boolean

        Property CalculateDiscountForECD() As Boolean

        Property CalculateDiscountForFAC() As Boolean

        Property CalculateDiscountForINV() As Boolean

        Property CalculateDiscountForPCK() As Boolean

        Property DefaultPurchasingGroupBillShipCode() As ICode

        Property DefaultPurchasingGroupBillShipCodeString() As String

        ''' <summary>
        ''' pstrIncludeRepeatTranscript is a String rather than a Boolean, so the implementer
        ''' defines which values it accepts. Like the other upload functions, this one reports its
        ''' outcome only as a Boolean.
        ''' </summary>
        Function CreateTranscriptFromUploadData(ByVal pintUploadBatchId As Integer,
                                                    ByVal pstrCECreditType As String,
                                                    ByVal pdecCECredits As Decimal,
                                                    ByVal pdtCECreditDate As Date,
                                                    ByVal pstrIncludeRepeatTranscript As String) As Boolean
        ''' <summary>
        ''' RefreshTranscriptUpload takes no batch id, unlike the other upload functions.
        ''' </summary>
        Function RefreshTranscriptUpload() As Boolean

        ''' <summary>
        ''' UploadASCIIFile is the only upload function that takes a file name, and it adds
        ''' pstrAdHocDescr to the shared batch id and CE credit values.
        ''' </summary>
        Function UploadASCIIFile(ByVal pstrFileName As String,
                             ByVal pintUploadBatchId As Integer,
                             ByVal pstrCECreditType As String,
                             ByVal pdecCECredits As Decimal,
                             ByVal pdtCECreditDate As Date,
                             ByVal pstrAdHocDescr As String) As Boolean

        ''' <summary>
        ''' ValidateUploadData takes the same four leading values as CreateTranscriptFromUploadData,
        ''' so a caller can pass identical arguments to both for one batch.
        ''' </summary>
        Function ValidateUploadData(ByVal pintUploadBatchId As Integer,
                               ByVal pstrCECreditType As String,
                               ByVal pdecCECredits As Decimal,
                               ByVal pdtCECreditDate As Date) As Boolean
        Function GetJobID() As Long

        ''' <summary>
        ''' ComputeFundGivingAnalysis has five overloads taking three, five, six, four and two
        ''' arguments, so the argument count alone picks one. Each returns a DataTable.
        ''' </summary>
        Function ComputeFundGivingAnalysis(ByVal AddCustomerInfo As Boolean,
                                                    ByVal AnalysisType As String,
                                                    ByVal Filter As String) As DataTable

        Function ComputeFundGivingAnalysis(ByVal AddCustomerInfo As Boolean,
                                                ByVal AnalysisType As String,
                                                ByVal Filter As String,
                                                ByVal MasterCustomerId As String,
                                                ByVal SubCustomerId As Integer) As DataTable

        ''' <summary>
        ''' Caller is always the fourth argument in the overloads that take it, so here it comes
        ''' before the customer pair.
        ''' </summary>
        Function ComputeFundGivingAnalysis(ByVal AddCustomerInfo As Boolean,
                                           ByVal AnalysisType As String,
                                           ByVal Filter As String,
                                           ByVal Caller As String,
                                           ByVal MasterCustomerId As String,
                                           ByVal SubCustomerId As Integer) As DataTable

        ''' <summary>
        ''' The three AssignValuesForPriceSummary overloads take seven, four and five arguments. All
        ''' start with LineStatus, StartDate and EndDate and then diverge into a customer pair with
        ''' LabelName and Type, a Long Id, or an OrderNo with Type.
        ''' </summary>
        Sub AssignValuesForPriceSummary(ByVal LineStatus As String,
                                        ByVal StartDate As Date,
                                        ByVal EndDate As Date,
                                        ByVal MasterCustomerID As String,
                                        ByVal SubCustomerId As Integer,
                                        ByVal LabelName As String,
                                        ByVal Type As String)

        Sub AssignValuesForPriceSummary(ByVal LineStatus As String,
                                        ByVal StartDate As Date,
                                        ByVal EndDate As Date,
                                        ByVal Id As Long)
        Sub AssignValuesForPriceSummary(ByVal LineStatus As String,
                                        ByVal StartDate As Date,
                                        ByVal Enddate As Date,
                                        ByVal OrderNo As String,
                                        ByVal Type As String)

        Sub SynchronizeAdvertisingProductDefaults()

        ''' <summary>
        ''' With four arguments the fourth is Caller, but with five it is MasterCustomerId. Example:
        ''' passing a customer id as the fourth argument and leaving out SubCustomerId binds that id
        ''' to Caller without a compile error.
        ''' </summary>
        Function ComputeFundGivingAnalysis(ByVal AddCustomerInfo As Boolean,
                                           ByVal AnalysisType As String,
                                           ByVal Filter As String,
                                           ByVal Caller As String) As DataTable
        ''' <summary>
        ''' This two-argument overload starts with a HouseholdID String, not the Boolean and
        ''' analysis type that the other overloads start with.
        ''' </summary>
        Function ComputeFundGivingAnalysis(ByVal HouseholdID As String,
                                           ByVal Filter As String) As DataTable

        ''' <summary>
        ''' All four parameters are Strings, source before target and organization before unit. The
        ''' compiler cannot catch swapped arguments, so named arguments with := make calls clearer.
        ''' </summary>
        Sub CopyDefaultBadgeConfiguration(ByVal SourceOrg As String,
                                         ByVal SourceOrgUnit As String,
                                         ByVal TargetOrg As String,
                                         ByVal TargetOrgUnit As String)

        Property OrganizationWebsiteURL() As String

#Region "Free Shipping Properties"
        ''' <summary>
        ''' As far as this interface goes, the free shipping restrictions and ship-via descriptions
        ''' can be set whether or not UseFreeShippingFlag is on.
        ''' </summary>
        Property UseFreeShippingFlag As Boolean
        Property FreeShippingOnlineOnly As Boolean
        Property FreeShippingDomesticOnly As Boolean
        Property FreeShippingDomesticShipViaDescription As String
        Property FreeShippingInternationalShipViaDescription As String
        ''' <summary>
        ''' FreeShippingPromotionTextList is the only read-only member in this region.
        ''' </summary>
        ReadOnly Property FreeShippingPromotionTextList As IOrderFreeShippingTextList
#End Region

        Property MaxYearsOutToCreateRepeatingMeetings As Integer
        Property MeetingGenericCalenderImageResourceId() As Long
        ReadOnly Property MeetingResourceInfo() As IApplicationResource
        ''' <summary>
        ''' AddMeetingGenericCalenderImage takes a file path, while
        ''' DeleteMeetingGenericCalenderImage takes nothing. The resource id and MeetingResourceInfo
        ''' above are the related members declared beside them.
        ''' </summary>
        Sub AddMeetingGenericCalenderImage(ByVal FilePath As String)
        Sub DeleteMeetingGenericCalenderImage()
        Property EFT681ResultWaitDays() As Integer
    End Interface

End Namespace
