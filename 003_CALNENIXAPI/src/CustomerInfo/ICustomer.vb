Imports CALNENIX.API.CertificationInfo
Imports CALNENIX.API.SpeakerInfo
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.MeetingInfo
Imports CALNENIX.API.FundRaisingInfo
Imports CALNENIX.API.AwardInfo
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.DigitalContentDeliveryInfo
Imports CALNENIX.API.AdvertisingInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ICCProcessingInterface
Imports CALNENIX.API.MiscellaneousInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.SubscriptionInfo
Imports CALNENIX.API.WebInfo
Imports CALNENIX.API.CommitteeInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.WarehouseInfo
Imports CALNENIX.API.ExhibitionInfo
Imports CALNENIX.API.TranscriptInfo
Imports CALNENIX.API.MembershipInfo
Imports CALNENIX.API.AbstractInfo

Namespace CustomerInfo
    ''' <summary>
    ''' The Interface used to expose all public properties and methods of the Customer BO 
    ''' </summary>
    Public Interface ICustomer
        Inherits IBusinessObject

        ''' <summary>
        ''' Each class that implements ICustomer must supply every member declared here, so adding a
        ''' member breaks every implementer until it adds one too. Wherever this contract refers to
        ''' another customer, it pairs a String master id with an Int32 sub id, as here with
        ''' SubCustomerId. Keep both halves whenever a new reference of that kind is added.
        ''' </summary>
        Property MasterCustomerId As String

        ''' <summary>
        ''' The sub id is Int32, while address, activity, credit card profile and event ids here are
        ''' Long. Changing its width would mean changing every paired sub id property and parameter
        ''' in this contract as well.
        ''' </summary>
        Property SubCustomerId As Int32

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property RecordType As String

        ''' <summary>
        ''' Computed at Save time
        ''' </summary>
        Property SearchName As String

        ''' <summary>
        ''' Computed at Save time
        ''' </summary>
        Property LabelName As String

        Property CanPlaceOrderFlag As Boolean

        Property BillPrimaryAccountFlag() As Boolean

        Property FirstName As String

        Property MiddleName As String

        Property LastName As String

        Property NameCredentials As String

        Property Nickname As String

        ''' <summary>
        ''' Computed at Save time
        ''' </summary>
        Property FormalSalutation As String

        ''' <summary>
        ''' Computed at Save time
        ''' </summary>
        Property InformalSalutation As String

        ''' <summary>
        ''' Like the other code fields, this value is exposed both as an ICode and as a ...String
        ''' property. Both are settable here, so a consumer may write either form.
        ''' </summary>
        Property CustomerClassCode As Core.ICode

        Property CustomerClassCodeString As String

        Property CustomerStatusCode As Core.ICode

        Property CustomerStatusCodeString As String

        ''' <summary>
        ''' Date is a value type, so this can never be Nothing. Assigning Nothing stores
        ''' Date.MinValue, and an unset status date reads back as that value, not as Nothing.
        ''' </summary>
        Property CustomerStatusDate As Date

        Property AllowFaxFlag As Boolean

        Property AllowEmailFlag As Boolean

        Property AllowPhoneFlag As Boolean

        Property AllowLabelSalesFlag As Boolean

        Property AllowSolicitationFlag As Boolean

        Property AllowInternalMailFlag As Boolean

        ''' <summary>
        ''' Same rule as the other Date members: an unset removal date comes back as Date.MinValue,
        ''' so test for that value rather than for Nothing.
        ''' </summary>
        Property SolicitationRemovalDate As Date

        Property TaxableFlag As Boolean

        Property FederalTaxId As String

        Property VATId As String

        Property TaxExemptId As String

        Property Ssn As String

        Property GenderCode As Core.ICode

        Property GenderCodeString As String

        ''' <summary>
        ''' An unknown birth date can only be held as Date.MinValue, because a Date cannot hold
        ''' Nothing.
        ''' </summary>
        Property BirthDate As Date

        Property EthnicityCode As Core.ICode

        Property EthnicityCodeString As String

        Property AnnualIncomeRangeCode As Core.ICode

        Property AnnualIncomeRangeCodeString As String

        Property JobFunctionCode As Core.ICode

        Property JobFunctionCodeString As String

        Property RevenueRangeCode As Core.ICode

        Property RevenueRangeCodeString As String

        Property StaffRangeCode As Core.ICode

        Property StaffRangeCodeString As String

        Property FoundationFlag As Boolean

        Property FundRaisingMatchingFlag() As Boolean

        ''' <summary>
        ''' The matching percent is a Decimal, but the limit below is a Long, so it can hold only
        ''' whole numbers, and any fraction must be rounded before it is stored.
        ''' </summary>
        Property FundRaisingMatchingPercent() As Decimal

        Property FundRaisingMatchingLimit() As Long

        Property EnforceCommitteeStructureFlag() As Boolean

        Property NotADuplicateFlag As Boolean

        ''' <summary>
        ''' Paired with MergedToSubCustomer to name another customer, in the same master-and-sub
        ''' form that MergeDuplicateCustomer takes.
        ''' </summary>
        Property MergedToMasterCustomer As String

        Property MergedToSubCustomer As Int32

        ''' <summary>
        ''' If the new Customer Belongs To an Event Org, this indicates if the Exhibitor Property is set true, if set true , then the Related Document needs TO BE UPDATED
        ''' </summary>
        Property ExhibitorFlag As Boolean

        ''' <summary>
        ''' This particular property applies only to the Product ORCC00000002 (OBVANIX Adult Committees).
        ''' If set, after the committee name, the system displays a " *"  (Space followed by asterisk) next to the committee name
        ''' </summary>
        Property VipCommitteePriority As Int32

        Property HomePhone As String

        Property WorkPhone As String

        Property PrimaryPhone As String

        Property PrimaryFax As String

        Property PrimaryEmailAddress As String

        Property PrimaryUrl As String

        Property PrimaryJobTitle As String

        ''' <summary>
        ''' 17 values; 9 are Active; the rest are Inactive, and form a HIST.
        ''' History on Phone/Email/Fax.
        ''' </summary>
        Property PrimaryPhoneLocationCode As Core.ICode

        Property PrimaryPhoneLocationCodeString As String

        ''' <summary>
        ''' 17 values; 9 are Active; the rest are Inactive, and form a HIST.
        ''' History on Phone/Email/Fax.
        ''' </summary>
        Property PrimaryEmailLocationCode As Core.ICode

        Property PrimaryEmailLocationCodeString As String

        ''' <summary>
        ''' 17 values; 9 are Active; the rest are Inactive, and form a HIST.
        ''' History on Phone/Email/Fax.
        ''' </summary>
        Property PrimaryFaxLocationCode As Core.ICode

        Property PrimaryFaxLocationCodeString As String

        Property PublishPrimaryFaxFlag As Boolean

        Property PublishPrimaryPhoneFlag As Boolean

        Property PublishPrimaryEmailFlag As Boolean

        Property PublishHomePhoneFlag As Boolean

        Property PublishWorkPhoneFlag As Boolean

        Property DefaultLanguageCode As String

        ''' <summary>
        ''' The audit fields are ReadOnly in this contract, so consumers can read who added or
        ''' changed the record and when, but cannot assign those values.
        ''' </summary>
        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As Date

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As Date

        ''' <summary>
        ''' ConcurrencyId is ReadOnly here as well; consumers can read it but not set it.
        ''' </summary>
        ReadOnly Property ConcurrencyId As Long

        Property ImageId() As Long

        Property BillPrimaryEmployerFlag() As Boolean

        ''' <summary>
        ''' The related collections from here on are ReadOnly properties. A consumer cannot swap in
        ''' a different collection object; any change goes through the object returned or through
        ''' the methods of this interface.
        ''' </summary>
        ReadOnly Property ApplicationEventCustomers() As IApplicationEventCustomers

        ReadOnly Property ApplicationOrganizationUnits() As IApplicationOrganizationUnits

        ReadOnly Property Activities() As ICustomerActivities

        ReadOnly Property AllRelatedActivities() As ICustomerActivities

        ReadOnly Property CustomerStatusList() As ICustomerStatusViewList

        ReadOnly Property Addresses() As ICustomerAddresses

        ReadOnly Property AddressDetails() As ICustomerAddressDetails

        ReadOnly Property Aliases() As ICustomerAliases

        ReadOnly Property APVendor As ICustomerAPVendor

        ReadOnly Property AuditHistories() As ICustomerAuditHistories

        ReadOnly Property BasisHistories() As ICustomerBasisHistories

        ReadOnly Property CEs() As ICustomerCEs

        ReadOnly Property Certifications() As ICertificationCustomerCertifications

        ReadOnly Property Communications() As ICustomerCommunications

        ReadOnly Property CreditCards() As ICustomerCreditCards

        ReadOnly Property CreditInfoList() As ICustomerCreditInfoList

        ReadOnly Property CurrentMembershipInfoList() As ICustomerCurrentMembershipInfoList

        ReadOnly Property Demographics() As ICustomerDemographics

        ReadOnly Property Directory() As ICustomerDirectory

        ReadOnly Property DuplicateCustomerGroupDetails() As ICustomerDuplicateCustomerGroupDetails

        ReadOnly Property EducationList() As ICustomerEducationList

        ReadOnly Property Products() As ICustomerProducts

        ReadOnly Property RelatedDocuments() As ICustomerRelatedDocuments

        ReadOnly Property Relationships() As ICustomerRelationships

        ReadOnly Property SpecialNeeds() As ICustomerSpecialNeeds

        ReadOnly Property Specialties() As ICustomerSpecialties

        ReadOnly Property CertificationCustomerRequirements() As ICertificationCustomerRequirements

        ReadOnly Property ARReceipts() As IARReceipts

        ReadOnly Property ARVouchers() As IARVouchers

        ReadOnly Property FundRaisingAppealActivityDetails() As ICustomerActivities

        ReadOnly Property FundRaisingCredits() As IFundRaisingCredits

        ReadOnly Property FundRaisingCustomer() As IFundRaisingCustomer

        ReadOnly Property FundRaisingCustomerRecognitions() As IFundRaisingCustomerRecognitions

        ReadOnly Property FundRaisingPlannedGivings() As IFundRaisingPlannedGivings

        ReadOnly Property FundRaisingProposals() As IFundRaisingProposals

        ReadOnly Property HotelReservations() As IHotelReservations

        ReadOnly Property HotelReservationDetails() As IHotelReservationDetails

        ReadOnly Property OrderPurchasingGroupDetails() As IOrderPurchasingGroupDetails

        ReadOnly Property SpeakerAppearances() As ISpeakerAppearances

        ReadOnly Property SpeakerCustomer() As ISpeakerCustomer

        ReadOnly Property SubscriptionQualMasters() As ISubscriptionQualMasters

        ReadOnly Property WebUsers() As IWebUsers

        ReadOnly Property ExhibitionBoothRequests() As IExhibitionBoothRequests

        ReadOnly Property ExhibitionCustomer() As IExhibitionCustomer

        ReadOnly Property CommitteeMembershipsAll() As ICommitteeMemberListViewList

        ReadOnly Property BillToTransactions() As IARTransactions

        ReadOnly Property ShipToTransactions() As IARTransactions

        ReadOnly Property BillToOrders() As IOrderMasters

        ReadOnly Property ShipToOrders() As IOrderMasters

        Property LastFirstName() As String

        Property TranscriptCountryCode() As Core.ICode

        Property TranscriptCountryCodeString() As String

        Property OriginalCustomerAddressId() As Long

        Property OriginalCustomerAddressTypeCode() As Core.ICode

        Property OriginalCustomerAddressTypeCodeString() As String

        Property WebSegmentCreationFlag() As Boolean

        Property SegmentRuleCode() As Core.ICode

        Property SegmentRuleCodeString() As String

        Property SegmentQualifier1() As String

        Property SegmentQualifier2() As String

        ReadOnly Property AdvertisingAgencyCustomer() As IAdvertisingAgencyCustomer

        ReadOnly Property AdvertisingContracts() As IAdvertisingContracts

        ReadOnly Property AdvertisingCustomer() As IAdvertisingCustomer

        ReadOnly Property AdvertisingCustomerCompetitorAds() As IAdvertisingCustomerCompetitorAds

        ReadOnly Property AdvertisingMediaList() As IAdvertisingMediaList

        ReadOnly Property SegmentControls() As ICustomerSegmentControls

        ReadOnly Property SegmentMembers() As ICustomerSegmentMembers

        ReadOnly Property MeetingProductLocations() As IMeetingProductLocations

        ReadOnly Property OrderSalesRepCustomers() As IOrderSalesRepCustomers

        ReadOnly Property CustomerAddressDetailStructures() As ICustomerAddressDetailStructures

        Property DisplayVIPCommitteePriority() As String

        Property IsDuplicateMatchCheckCompleteFlag() As Boolean

        Property SkipSave() As Boolean

        Property PrimaryAddressIDForNewSubCustomer() As Long

        Property UpdateSubCustomerStatusCodeFlag() As Boolean

        ReadOnly Property CommunicationsCorporate() As ICustomerCommunications

        Property PreferredCommMethodCode() As String

        ReadOnly Property PrimaryEmployer() As ICustomer

        ReadOnly Property IsMemberFlag() As Boolean

        ReadOnly Property ConstantPrioritySeq() As Int32

        ReadOnly Property MembershipsWithRenewalRequests() As IOrderMembershipInfoViewList

        ReadOnly Property MembershipsRecentlyExpired() As IOrderMembershipInfoViewList

        ReadOnly Property OrdersPlacedRecently() As IOrderHistoryViewList

        ReadOnly Property OrderCurrentBalance() As Decimal

        ''' <summary>
        ''' This is the only collection typed as a plain IEnumerable, so callers get no Count or
        ''' indexer. Copy it to a list first if it must be counted or walked more than once.
        ''' </summary>
        ReadOnly Property ParentActivities As IEnumerable(Of ICustomerActivity)

        ReadOnly Property FundRaisingSolicitors() As IFundRaisingSolicitors

        ReadOnly Property Transcripts() As ITranscriptCustomerTranscripts

        ReadOnly Property ProductRelationships() As ICustomerProductRelationshipsViewList

        ReadOnly Property ParentCustomer() As ICustomer

        ReadOnly Property DefaultBillingAddress() As ICustomerAddressDetail

        ReadOnly Property DefaultShippingAddress() As ICustomerAddressDetail

        ReadOnly Property MembershipsCurrent() As IOrderMembershipInfoViewList

        ReadOnly Property MembershipSummaryAtOrganizationLevel() As IOrderMembershipInfoViewList

        ReadOnly Property MembershipSummaryAtOrganizationUnitLevel() As IOrderMembershipInfoViewList

        ReadOnly Property CommitteeMembershipsCurrent() As ICommitteeMemberListViewList

        ReadOnly Property CommitteeMembershipsPast() As ICommitteeMemberListViewList

        ReadOnly Property CommitteeMembershipsFuture() As ICommitteeMemberListViewList

        ReadOnly Property AdvertisingContractsMediaView() As IAdvertisingContractMediaViewList

        ReadOnly Property TotalRegistrationForRegisteringEvent() As Int32

        ReadOnly Property TotalAssignedRegistrationForRegisteringEvent() As Int32

        ReadOnly Property TotalUnAssignedRegistrationForRegisteringEvent() As Int32

        Property SegmentDescription() As String

        ReadOnly Property SegmentMemberViewList() As ICustomerSegmentMemberViewList

        ReadOnly Property Coupons As ICustomerCoupons

        ReadOnly Property Committee() As String

        ReadOnly Property CommitteePosition() As String

        ''' <summary>
        ''' Read-only Date, so when there is no value it reads back as Date.MinValue, never Nothing.
        ''' </summary>
        ReadOnly Property MemberSinceDate() As Date

        ReadOnly Property MemberOfAssociation() As String

        ReadOnly Property Membership() As String

        ''' <summary>
        ''' Same as MemberSinceDate: a missing expiration comes back as Date.MinValue.
        ''' </summary>
        ReadOnly Property MembershipExpirationDate() As Date

        ReadOnly Property MembershipStatus() As String

        Property NamePrefix() As Core.ICode

        Property NamePrefixString() As String

        Property NameSuffix() As Core.ICode

        Property NameSuffixString() As String

        ReadOnly Property CommitteeStructureMasters() As ICommitteeStructureMasters

        ReadOnly Property IsCustomerACommittee() As Boolean

        Property IsCustomerActive() As Boolean

        ''' <summary>
        ''' Paired with PrimaryContactSubCustomerId below. The ReadOnly PrimaryContactCustomer
        ''' further down offers the same contact as a full ICustomer, but only the id pair can be
        ''' set.
        ''' </summary>
        Property PrimaryContactMasterCustomerId() As String

        Property PrimaryContactSubCustomerId() As Int32

        Property ShortNameCode() As String

        Property OfficialCommitteeFlag() As Boolean

        ReadOnly Property PrimaryContactCustomer() As ICustomer

        ReadOnly Property CommitteeNominations() As ICommitteeNominations

        ReadOnly Property CommitteeNominationViewList() As ICommitteeNominationViewList

        ReadOnly Property CommitteeMembers() As ICommitteeMembers

        ReadOnly Property IsCustomerACompany() As Boolean

        ReadOnly Property IsCustomerASubgroup() As Boolean

        ReadOnly Property IsCustomerAnIndividual() As Boolean

        ReadOnly Property UtilizedCoupons As ICustomerCoupons

        ReadOnly Property ConstantCommTypePhone As String

        ReadOnly Property ConstantCommTypeFax As String

        ReadOnly Property ConstantCommTypeEmail As String

        ReadOnly Property ConstantCommTypeWeb As String

        ReadOnly Property ConstantCommTypeMobile As String

        ReadOnly Property NonPrimaryCommunicationRecords() As ICustomerCommunications

        ReadOnly Property TotalSubGroupCurrentActiveMemberCount() As Int32

        ReadOnly Property TotalSubGroupProformaMemberCount() As Int32

        ReadOnly Property SubGroupMembershipProducts() As IMembershipProducts

        ReadOnly Property SubCustomerList() As ICustomers

        ReadOnly Property ActivitiesContactTracking() As ICustomerActivities

        ReadOnly Property NonMRMActivities() As ICustomerActivities

        ReadOnly Property SubscriptionIssuesFulfillment() As ISubscriptionIssueFulfillments

        ReadOnly Property OrderTransactionAnalysisList() As Core.IOrderTransactionAnalysisList

        ReadOnly Property OrderTransactionAnalysisReceipts() As IARReceipts

        ReadOnly Property OrdersWithBalances() As IOrderMasters

        ReadOnly Property ARUnappliedReceipts() As IARUnappliedReceiptViewList

        ReadOnly Property ARRefunds() As IARRefundInfoViewList

        ReadOnly Property CanPurchaseMemberProducts() As Boolean

        ReadOnly Property LastRecentMembershipExpirationDate() As Date

        ReadOnly Property CustomerAddressView() As ICustomerAddressViewList

        ReadOnly Property ActivitiesWithFollowupContactTracking() As ICustomerActivities

        ReadOnly Property BillToCustomer() As ICustomer

        ReadOnly Property ShipToOrderDetailsHistory() As IOrderHistoryViewList

        ReadOnly Property CommitteeMemberships() As ICommitteeMembers

        Property TranscriptStateCode() As String

        Property SubscriptionFulfillmentOrder() As IOrderMasters

        Property CanCreateSegmentsFlag() As Boolean

        ReadOnly Property NonOrgUnitCustomerSegmentMembers() As ICustomerSegmentMemberViewList

        ReadOnly Property OrgUnitCustomerSegmentMembers() As ICustomerSegmentMembers

        Property PreferredCommMethodCodeList() As ICodeList

        Property IncludeInDirectoryFlag() As Boolean

        ReadOnly Property CustomerToDuplicate() As ICustomers

        ReadOnly Property CommitteeMembersList() As ICommitteeMemberListViewList

        ReadOnly Property CusTypeSegmentRuleCode As Core.ICode

        ''' <summary>
        ''' Paired with COMSubgroupSubID below. COMSubgroupInfo exposes the same subgroup as an
        ''' ICustomer and is read-only, so the subgroup can be changed only through the id pair.
        ''' </summary>
        Property COMSubgroupMasterID() As String

        Property COMSubgroupSubID() As Int32

        ReadOnly Property COMSubgroupInfo() As ICustomer

        ReadOnly Property SubgroupCounts() As IMembershipCounts

        ReadOnly Property SubgroupMembers() As ICustomerSubgroupMembers

        Property IsRelatedDocumentDeleteRequired() As Boolean

        Property IsTransactionCC() As Boolean

        Property ReciprocalIDs() As String

        ReadOnly Property ActivityByUserID() As ICustomerActivity

        ReadOnly Property Volunteers() As ICustomerVolunteer

        Property VolunteerFlag() As Boolean

        ''' <summary>
        ''' Age comes back as a String, not a number, so it must be parsed before any comparison or
        ''' arithmetic.
        ''' </summary>
        ReadOnly Property Age() As String

        ReadOnly Property TranscriptCustomerCECreditSummary() As ITranscriptCustomerCECreditsSummaryViewList

        ReadOnly Property ApplicationImage() As IApplicationImage

        ReadOnly Property FundRaisingProspectsAppealViewList() As IFundRaisingProspectsAppealViewList

        ReadOnly Property CusMatchingGiftPlanInfo() As ICustomerFundRaisingMatchingGiftPlans

        ReadOnly Property Employees() As ICustomers

        ReadOnly Property AdvertisingAgencyCustomers() As IAdvertisingAgencyCustomers

        ReadOnly Property AdvertisingCustomers() As IAdvertisingCustomers

        ReadOnly Property CustomerPurchaseAnalysis() As IPurchaseAnalysis

        ReadOnly Property RecentReceipts() As IARReceipts

        ReadOnly Property RecentOrders() As IOrderHistoryViewList

        Property AdvertiserFlag() As Boolean

        Property AdvertisingAgencyFlag() As Boolean

        Property BpaTitleOnlyFlag() As Boolean

        ''' <summary>
        ''' The donation dates here and below are plain Date values, so a customer with no donations
        ''' can only show Date.MinValue in them.
        ''' </summary>
        ReadOnly Property FirstDonationDate() As Date

        ReadOnly Property FirstDonationAmount() As Decimal

        ReadOnly Property LastDonationAmount() As Decimal

        ReadOnly Property LastDonationDate() As Date

        ReadOnly Property PledgeCurrentBalance() As Decimal

        ReadOnly Property LastDonationGiftName() As String

        ReadOnly Property LiveRelationships() As ICustomerRelationships

        Property ProspectId() As String

        Property ListCode() As String

        ReadOnly Property PrimaryCurrentMembershipForUnit() As IOrderMembershipInfoViewList

        ReadOnly Property PrimaryCurrentMembershipForOrganization() As IOrderMembershipInfoViewList

        ReadOnly Property CustomerAppearanceViewList() As ICustomerAppearanceViewList

        ReadOnly Property DonorGivingStatusCode() As String

        Property TotalAmountForOrderHistoryRecords() As Decimal

        Property TotalBalanceForOrderHistoryRecords() As Decimal

        ReadOnly Property CustomerCreditCardProfiles() As ICustomerCreditCardProfiles

        ReadOnly Property IsAnAssociateMember() As Boolean

        ReadOnly Property DCDSendLogs() As IDigitalContentDeliverySendLogs

        Property OverrideDuplicateCheck() As Boolean

        Property PotentialDuplicateReviewFlag() As Boolean

        Property DuplicateReason() As String

        Property DuplicateMatchProbability() As Decimal

        ReadOnly Property CustomerAuditDefaultInfo() As ICustomerAuditDefault

        ReadOnly Property CustomerPotentialOneClickDuplicates() As ICustomerPotentialOneclickDuplicates

        ReadOnly Property TotalSubGroupMemberCount() As Int32

        Property IsPrimaryJobTitleChangedByAddress() As Boolean

        Property OriginalOrganizationId() As String

        Property OriginalOrganizationUnitId() As String

        Property OriginalSourceCode() As ICode

        Property OriginalSourceCodeString() As String

        Property AllowSystemNotificationFlag() As Boolean

        ReadOnly Property CustomerOptIns() As ICustomerOptIns

        Property UnsubscribedOptions() As IUnSubscribedOptionsList

        Property OptionType() As String

        ReadOnly Property TotalGiftAmount() As Decimal

        ReadOnly Property GiftThisYearAmount() As Decimal

        ReadOnly Property LargestDonationDate() As Date

        ReadOnly Property LargestDonationAmount() As Decimal

        ReadOnly Property DonorGivingClassCode() As String

        ReadOnly Property NonPrimaryEmergencyContactsCommunicationRecords() As ICustomerCommunications

        Property SsnEncrypted() As String

        Property MaritalStatusCode() As Core.ICode

        Property MaritalStatusCodeString() As String

        Property SpouseFirstName() As String

        ReadOnly Property Salutations() As ICustomerSalutations

        ReadOnly Property NonEmergencyCommunicationRecords() As ICustomerCommunications

        Property AnonymousFlag() As Boolean

        Property AcknowledgementName() As String

        Property AllowAdvocacyFlag() As Boolean

        ReadOnly Property SavedRelationships() As ICustomerRelationships

        ReadOnly Property CustomerDisclosures() As ICustomerDisclosures

        ReadOnly Property AbstractReviewers() As IAbstractReviewers

        ReadOnly Property CommunicationEmergencyContacts() As ICustomerCommunicationEmergencyContacts

        ReadOnly Property CustomerSalesAssignments() As ICustomerSalesAssignments

        ReadOnly Property LastOrderPlaced() As IOrderHistoryView

        ReadOnly Property CustomerAbstractStaffRoles() As ICustomerAbstractStaffRoles

        ReadOnly Property CommitteeParticipation() As ICommitteeMemberListViewList

        Property CurrencyCode() As Core.ICode

        Property CurrencyCodeString() As String

        ReadOnly Property PrimaryCommitteeMembership() As ICommitteeMemberListView

        ReadOnly Property FundEventRegistrants() As IFundRaisingEventRegistrants

        Property FundEventDetailID() As Long

        Property WalkEmployerMasterCustomerID() As String

        ''' <summary>
        ''' Integer in Visual Basic is the same type as Int32, so this sub id matches the others
        ''' despite the different keyword.
        ''' </summary>
        Property WalkEmployerSubCustomerID() As Integer

        Property RegisteringToEventId() As Long

        ReadOnly Property MapCategoryCodeList() As ICodeList

        Property MapType() As String

        Property MapCategory() As String

        ReadOnly Property MapTypeCodeList() As ICodeList

        ''' <summary>
        ''' Although its name starts with Get, this is a ReadOnly property and takes no arguments.
        ''' Its getter runs on every read, including when a debugger shows the object's properties.
        ''' </summary>
        ReadOnly Property GetAddedRegistrant() As IFundRaisingEventRegistrant

        ReadOnly Property RegisteringEventDetailInfo() As IFundRaisingEventDetail

        Property WebUserID() As String

        Property WebPassword() As String

        Property WebConfirmPassword() As String

        Property PrimarySearchGroup() As String

        Property PrimarySearchGroupOverrideFlag() As Boolean

        ReadOnly Property IsSegmentationExistsForPrimaryCommittee() As Boolean

        ReadOnly Property IsSegmentationExistsForCOMSubgroupCommittee() As Boolean

        Property FamilyFlag() As Boolean

        ReadOnly Property BranchLabelName() As String

        ReadOnly Property ChapterLabelName() As String

        ReadOnly Property RegionLabelName() As String

        ReadOnly Property PrimarySearchGroupName() As String

        ReadOnly Property MastCustSubCustID() As String

        ReadOnly Property PrimarySearchPostalMap() As ICustomerPostalMaps

        ReadOnly Property CusChapterHistory() As ICustomerChapterHistories

        ''' <summary>
        ''' Also a property despite the Get prefix: it takes no arguments, and its getter runs on
        ''' each access.
        ''' </summary>
        ReadOnly Property GetCurrentActiveCommitteeMemberships() As ICommitteeMemberListViewList

        ReadOnly Property LastReceipt() As IARReceipt

        ReadOnly Property ActiveOrderBalance() As Decimal

        ReadOnly Property OrdersPerAddressID() As IOrdersPerAddressID

        ReadOnly Property DisplayPrimaryContactId() As String

        ReadOnly Property SubGroupAddressLabel() As String

        Property NameCredentialsDesc() As String

        ReadOnly Property AwardHistory() As IAwardCustomerHistoryViewList

        Property DuplicateCustomerIdTobeUsed() As String

        ReadOnly Property Comments() As ICustomerComments

        ReadOnly Property FaceBookRecord() As ICustomerCommunication

        ReadOnly Property TwitterRecord() As ICustomerCommunication

        ReadOnly Property LinkedInRecord() As ICustomerCommunication

        ReadOnly Property DeletedCommHistories As ICustomerCommunicationHistories

        ReadOnly Property PrimaryAddress() As ICustomerAddressDetail

        ReadOnly Property PrimaryPhoneRecord() As ICustomerCommunication

        ReadOnly Property PrimaryFaxRecord() As ICustomerCommunication

        ReadOnly Property PrimaryEmailRecord() As ICustomerCommunication

        ReadOnly Property PrimaryWebRecord() As ICustomerCommunication

        ReadOnly Property MobilePhoneRecord() As ICustomerCommunication

        ReadOnly Property ConstantPrimaryFlag() As Boolean

        ReadOnly Property FundRaisingDonorPreferredAddress() As ICustomerAddressDetail

        Property TotalNonPledgeAmountForOrderHistoryRecords() As Decimal

        Property TotalPledgeAmountForOrderHistoryRecords() As Decimal

        Property TotalBalancePlusTotalDeferredForOrderHistoryRecords() As Decimal

        Property TotalDeferredPledgeAmountForOrderHistoryRecords() As Decimal

        ReadOnly Property IsNickNameSameAsFirstName() As Boolean

        ReadOnly Property ConstituentRoles() As ICustomerConstituentRoles

        ReadOnly Property ConstituentPrimaryRole() As String

        ReadOnly Property ConstituentOtherRoles() As String

        ReadOnly Property ConstituentRoleCodeList() As ICodeList

        ''' <summary>
        ''' Paired with PrimaryFamilyContactSubCustomerId. AssignPrimaryFamilyContact and
        ''' RemovePrimaryFamilyContact take the same master-and-sub pair.
        ''' </summary>
        Property PrimaryFamilyContactMasterCustomerId() As String

        Property PrimaryFamilyContactSubCustomerId() As Int32

        ReadOnly Property PrimaryFamilyContactInfo() As ICustomer

        ReadOnly Property IsLastMembershipNotExpired() As Boolean

        ''' <summary>
        ''' Both family member lists come back as a DataView, not as a typed collection. Rows are
        ''' read by column name, so a misspelt column name compiles and fails only when the row is
        ''' read.
        ''' </summary>
        ReadOnly Property UnAssignedFamilyMembers() As DataView

        ReadOnly Property AssignedFamilyMembers() As DataView

        ReadOnly Property AllFamilyMembersList() As ICodeList

        Property PrimaryFamilyContact() As String

        ReadOnly Property PrimaryFamilyContactCaption() As String

        ReadOnly Property EmployeesforMatchingGiftPlan() As ICustomers

        ReadOnly Property MatchingGiftPlanPrimaryEmployer() As ICustomer

        ReadOnly Property CustomerAlertMessage() As String

        ReadOnly Property Alert() As ICustomerAlert

        ReadOnly Property AbstractSubmissions() As IAbstractAuthorSubmissionsViewList

        ReadOnly Property AbstractReviewerSubmissions() As IAbstractReviewerSubmissionsViewList

        Property PreferredLanguageCodeList() As ICodeList

        ReadOnly Property CustomerBalance() As ICustomerBalanceInfo

        ReadOnly Property CustomerScore() As ICustomerScoreInfo

        ReadOnly Property SSOWebUserID() As String

        ReadOnly Property AffiliateManagementValue() As String

        ReadOnly Property AffiliateManagementCaption() As String

        Property WebCustomerRegistrationFlag() As Boolean

        ReadOnly Property WebBillMeUser() As IWebUserBillme

        Property CreateSSOLoginFlag() As Boolean

        Property SSOCustomerToken() As String

        ReadOnly Property CustomerQualifiesForMemberBenefit() As Boolean

        ReadOnly Property CustomerHeaderHelper() As Core.ICustomerHeaderHelper

        ReadOnly Property ReadonlyPhoneList() As ICustomerCommunications

        ReadOnly Property ReadonlyEmailList() As ICustomerCommunications

        ReadOnly Property ReadonlySocialMediaList() As ICustomerCommunications

        ReadOnly Property ReadonlyFaxList() As ICustomerCommunications

        ReadOnly Property ReadonlyAddressDetailList() As ICustomerAddressDetails

        ReadOnly Property PreferredCommMethodCodeGroup() As String

        ReadOnly Property ParentCompany() As ICustomer

        ReadOnly Property AllMembershipsCurrent() As IOrderMembershipInfoViewList

        ReadOnly Property AllMembershipsRecentlyExpired() As IOrderMembershipInfoViewList

        ReadOnly Property AllMembershipsWithRenewalRequests() As IOrderMembershipInfoViewList

        ReadOnly Property CutomerActivitiesForDiffrentRoles() As ICustomerActivities

        ReadOnly Property SubsystemList() As ICodeList

        ReadOnly Property AllCertifications() As ICertificationCustomerCertifications

        ReadOnly Property HouseholdID() As String

        ReadOnly Property HouseholdName() As String

        ReadOnly Property HouseholdInfo() As ICustomerHousehold

        Property IncludeInWebMobileDirectoryFlag() As Boolean

        ReadOnly Property Biography() As ICustomerBiography

        Property AdditionalRequestCommand() As String

        Property GuestCheckoutFlag() As Boolean

        ReadOnly Property ReadonlyDomainList() As ICustomerCommunications

        Property SSOCustomerTokenNeeded() As Boolean

        ReadOnly Property SocialScoreList() As ICustomerSocialScores

        ReadOnly Property CRM360ScoreMultiplier() As ICustomerCRM360ScoreMultiplier

        ReadOnly Property TaxExemptInfoList() As ICustomerTaxExemptInfoList

        ReadOnly Property CustomerEFTInfo() As ICustomerEftInfoList

        ReadOnly Property OrderDetailEftPaymentRejectedList() As IOrderDetailEftRejectedPaymentViewList

        ReadOnly Property AllEmpActivities() As ICustomerActivities

        ReadOnly Property SavedCreditCards() As ICustomerOrderCreditCardDetailViewList

        Property SavedCreditCardRemoved() As Boolean

        Property SSONewCustomerChoosePassword() As Boolean

        ReadOnly Property OrderDetailCCInfoList() As IOrderDetailCCInfoList

        ReadOnly Property CustomerScoreRollup As ICustomerScoreRollupInfo

        Property SalesforceExternalId() As String
        Property SelectedActivityId() As Long

        ReadOnly Property GDPRConsentOptInOptOut() As IApplicationGdprMasterConsentOptInOptOuts

        ReadOnly Property AvailableCoupons As ICustomerCouponWithAmountViewList

        ReadOnly Property AllCoupons As ICustomerCouponWithAmountViewList

        Function CreateDefaultAddress() As ICustomerAddressDetail

        ''' <summary>
        ''' These Subs return nothing. Each one is named after a property settable elsewhere in this
        ''' contract (SearchName, LabelName, FormalSalutation, LastFirstName), and that property is
        ''' where a caller reads the value.
        ''' </summary>
        Sub ComputeSearchName()

        Sub ComputeLabelName()

        Sub ComputeFormalSalutation()

        Sub ComputeLastFirstName()

        ''' <summary>
        ''' Merges a Duplicate Customer into the Current Customer (this) and returns a boolean to indicate success (true) or failure
        ''' </summary>
        Function MergeDuplicateCustomer(ByVal DuplicateMasterCustomerId As String, ByVal DuplicateSubCustomerId As Int32, ByVal DuplicateCustomerName As String, ByVal CalledFrom As String) As Boolean

        ''' <summary>
        ''' Visual Basic compiles optional defaults into each calling site. A call through ICustomer
        ''' that leaves out Currency passes Nothing and one that leaves out IsForWeb passes False,
        ''' and a change to either default reaches a caller only once that caller is rebuilt.
        ''' </summary>
        Function GetBestPriceForProduct(ByVal ParentProduct As String, ByVal ProductCode As String, Optional ByVal Currency As String = Nothing, Optional ByVal IsForWeb As Boolean = False) As Decimal

        ''' <summary>
        ''' Gets the subscription fulfillment issues for SubID.
        ''' </summary>
        ''' <param name="OrderNumber">Order Number.</param>
        ''' <param name="SubIssueFulfillmentId">The subscription issue fulfillment identifier.</param>
        Sub GetSubscriptionFulfillmentIssuesForSubID(ByVal OrderNumber As String, ByVal SubIssueFulfillmentId As Long)

        ''' <summary>
        ''' Gets the subscription fulfillment order.
        ''' </summary>
        ''' <param name="OrderNumber">The order number.</param>
        Sub GetSubscriptionFulfillmentOrder(ByVal OrderNumber As String)

        ''' <summary>
        ''' Creates a relationship
        ''' </summary>
        ''' <param name="BeginDate">The BeginDate value defaults to the CurrentDate</param>
        ''' <param name="IsNewCustomer">Optional input representing the the customer is new (just created, not saved)</param>
        Function CreateRelationship(ByVal RelatedMasterCustomerId As String, ByVal RelatedSubCustomerId As Int32,
                                    ByVal RelationshipType As String, ByVal RelationshipCode As String,
                                    ByVal ReciprocalCode As String, Optional ByVal BeginDate As Date = #12:00:00 AM#, Optional ByVal IsNewCustomer As Boolean = False) As ICustomerRelationship

        Sub ResetSalutations()
        ''' <summary>
        ''' Returns a string representation - versions of the PrintCustomerlabel method
        ''' </summary>
        Function PrintCustomerLabel() As String
        ''' <summary>
        ''' The StartDate default #12:00:00 AM# is a time-only literal, and Visual Basic gives such
        ''' a literal the date part of Date.MinValue, so StartDate is Date.MinValue whenever a
        ''' caller omits it. IssuerNumber then arrives as 0 and the address parts as Nothing.
        ''' CreateRelationship declares its BeginDate default with the same literal, so that default
        ''' is also Date.MinValue at the call site, and any switch to the current date can only
        ''' happen inside the implementing method.
        ''' </summary>
        Function CreateCreditCardOfRecord(ByVal ReceiptTypeCode As String, ByVal CreditCardNumber As String, ByVal ExpirationDate As Date, ByVal Name As String, Optional ByVal Address1 As String = Nothing, Optional ByVal City As String = Nothing, Optional ByVal State As String = Nothing, Optional ByVal PostalCode As String = Nothing, Optional ByVal CountryCode As String = Nothing, Optional ByVal StartDate As Date = #12:00:00 AM#, Optional ByVal IssuerNumber As Int32 = 0) As ICustomerCreditCard
        Function CreateRelatedDocument(ByVal DocumentCode As String, ByVal DocumentPath As String, ByVal DocumentName As String) As ICustomerRelatedDocument
        ''' <summary>
        ''' Deletes by a Long document id and reports the outcome as a Boolean, so callers learn
        ''' whether it succeeded from the return value.
        ''' </summary>
        Function DeleteRelatedDocument(ByVal CustomerRelatedDocId As Long) As Boolean
        ''' <summary>
        ''' At present we are using this Interface method where we need to delete document record and File from the Server
        ''' </summary>
        ''' <returns>True or False based on SuccessFul Delete</returns>
        Function DeleteServerSideRelatedDocument() As Boolean
        ''' <summary>
        ''' Needs both the address id and an address type string. The id by itself is not the whole
        ''' argument list.
        ''' </summary>
        Function DeleteCustomerAddress(ByVal CusAddressId As Long, ByVal AddressType As String) As Boolean
        Function CreateActivityByUserID(ByVal CusActivityID As Long) As ICustomerActivity

        Sub ComputeNameFields()

        Function DeleteVolunteerRecord() As Boolean

        Function CreateVolunteerRecord() As Boolean

        Function CreateAdvertiser() As Boolean

        Function DeleteAdvertiser() As Boolean

        Function CreateAgency() As Boolean

        Function DeleteAgency() As Boolean
        ''' <summary>
        ''' This method is created for Orderhistory Views in Customer Details window
        ''' </summary>
        ''' <param name="DateFrom">From date of every month.</param>
        ''' <param name="DateTo">Last date of every month.</param>
        ''' <param name="FillBy">Allows the user to fill the OrderHistory by Account OR Contract OR Line Status</param>
        ''' <param name="ContractID">Contract id </param>
        ''' <param name="Account">Account number</param>
        ''' <param name="LineStatus">Status for the order line (Open,Closed etc.)</param>
        ''' <param name="Subsystem">Transaction subsystem origin (Order Processing, Subscriptions, etc.)</param>
        ''' <returns>Sorted data in IOrderHistoryViewList</returns>
        ''' <remarks>
        ''' # Condition is not added in the code for orders assignment
        ''' # Fill By coniditon for OrderAccount and OrderContract  will be added, once the employee has completed and atleast order has been assigned for the employee
        ''' </remarks>
        Function CustomerOrderHistories(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal FillBy As String, ByVal ContractID As String, ByVal Account As String, ByVal LineStatus As String, ByVal Subsystem As String) As IOrderHistoryViewList

        ''' <summary>
        ''' Overloading - Me function is added for Transfer Donations, this function filter sorts the list values and has an extra parameter - Donation
        ''' </summary>
        Function CustomerOrderHistories(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal FillBy As String, ByVal ContractID As String, ByVal Account As String, ByVal LineStatus As String, ByVal Subsystem As String, ByVal Donation As String) As IOrderHistoryViewList

        ''' <summary>
        ''' This method is used to create Subsidary relationship between given parent customer and current customer.
        ''' </summary>
        ''' <param name="ParentMasterCustomerId">Parent Master Customer ID</param>
        ''' <param name="ParentSubCustomerId">Parent Sub Customer ID</param>
        Sub CreateSubsidaryRelationship(ByVal ParentMasterCustomerId As String, ByVal ParentSubCustomerId As Int32)

        Function CreateWebUserID(ByVal webUserIDFormat As String, ByVal eMailAddr As String) As String


        ''' <summary>
        ''' Its parameter list matches MergeDuplicateCustomer exactly, so a call aimed at one
        ''' compiles just as well against the other. Check the method name at each call site,
        ''' because the compiler cannot catch the mix-up.
        ''' </summary>
        Function MergeCustomerMakeNewAddressPrimary(ByVal DuplicateMasterCustomerId As String, ByVal DuplicateSubCustomerId As Int32, ByVal DuplicateCustomerName As String, ByVal CalledFrom As String) As Boolean

        Sub IsDuplicateMatchCheckComplete()

        Sub ComputeInformalSalutation()

        Function GetDefaultFormalSalutationBeforeNameChanged() As String

        Function GetFamilySalutation(ByVal strFirstName As String, ByVal strLastName As String) As String

        ''' <summary>
        ''' used to create formal salutation from Customer's page
        ''' </summary>
        ''' <param name="strSalutationType">SalutationCode</param>
        Sub CreateSalutation(ByVal strSalutationType As String)

        ''' <summary>
        ''' Takes the same salutation type string as CreateSalutation, so a caller passes the same
        ''' type whether it is creating or updating a salutation.
        ''' </summary>
        Sub UpdateSalutation(ByVal strSalutationType As String)

        ''' <summary>
        ''' Returns "package price" for given product object for Customer.
        ''' </summary>
        ''' <param name="oProduct">Product object to be valuated </param>
        ''' <param name="Currency">Currency Code</param>
        ''' <param name="IsForWeb">If the calling window is Posting Journals then this is false else true</param>
        ''' <returns>Package Price for product in given currency and customer</returns>
        ''' <remarks>Based on Object Oriented practices, this method should be in Customer class which then calls All 'Presentation' classes....</remarks>
        Function GetPackagePrice(ByVal oProduct As IProduct, ByVal Currency As String, ByVal IsForWeb As Boolean) As Decimal

        ''' <summary>
        '''Returns "boolean" true if current record is the only primary data record for the customer or if the  IsPrimaryDataFlag('s) that are set equals one.
        ''' </summary>
        ''' <remarks>Rewrote this method to be more efficient after having issues searching/matching on returned data multiple times and due to the confusing and convaluted data within the classes.  We also changed the logic so that a 'primary flag' already tru is set to false so there can be only one primary record.</remarks>
        Function IsValidPrimaryRelation() As Boolean

        Function IsCustomerNotSaved() As Boolean

        ''' <summary>
        ''' These three overloads differ only in how many strings they take and use no Optional
        ''' parameters. Each is a separate member that every implementer must supply, and the values
        ''' that stand in for an omitted MapCategory or MapType come from the implementing class,
        ''' not from this contract.
        ''' </summary>
        Sub AddToBillToRegistrations(ByVal RegistrantIds As String, ByVal MapCategory As String, ByVal MapType As String)
        Sub AddToBillToRegistrations(ByVal RegistrantIds As String, ByVal MapCategory As String)
        Sub AddToBillToRegistrations(ByVal RegistrantIds As String)

        Sub RemoveBillToRegistrant(ByVal Registrant As IFundRaisingEventRegistrant)

        ''' <summary>
        ''' This interface function is used to determine whether given committee has segmentation structure records
        ''' This function is for the committee CUSTOM FIELD - DEVPROGRAM/n
        ''' </summary>
        ''' <param name="ComMasterCustomerId">Committee Master Customer Id</param>
        ''' <param name="ComSubCustomerId">Committee Sub Customer Id</param>
        ''' <returns>Boolean value</returns>
        ''' <remarks>1.0 CS Maintenance</remarks>
        Function IsSegmentationExistsForCommittee(ByVal ComMasterCustomerId As String, ByVal ComSubCustomerId As Int32) As Boolean

        Sub RefreshCommitteeParticipation()

        ''' <summary>
        ''' To AssignSalesTerritoryToCustomer
        ''' </summary>
        Sub AssignSalesTerritoryToCustomer()

        ''' <summary>
        ''' This procedure creates relationship as "Member of a Family" between given parent customer and current customer
        ''' </summary>
        ''' <param name="FamilyMasterCustomerId">Parent Master Customer Id</param>
        ''' <param name="FamilySubCustomerId">Sub Customer Id</param>
        ''' <returns>True or False based on whether relationship was created or not</returns>
        Function CreateFamilyRelationship(ByVal FamilyMasterCustomerId As String, ByVal FamilySubCustomerId As Int32, ByVal MemberIds As String) As Boolean

        ''' <summary>
        ''' Populates the Family Record details based on basis specified in CALNENIX file (by joining with Related Customer Primary contact record)
        ''' </summary>
        Sub UpdateFamilyRecordDetails(ByVal MemberIds As String)

        ''' <summary>
        ''' Returns True or False based on whether given Family exists or not
        ''' </summary>
        ''' <param name="MemberIds">Master Customer Id and Sub Customer ID's delimited by ','</param>
        ''' <returns>True or False</returns>
        Function FamilyRecordExists(ByVal MemberIds As String) As Boolean

        Function CreateEmployerRelationship() As Boolean

        Sub ResetProperties()

        ''' <summary>
        ''' To check if given Customer is a registrant for the given Event Detail ID
        ''' </summary>
        ''' <param name="strMasterCustomerId">Customer Master Customer Id</param>
        ''' <param name="lngSubCustomerID">Customer Sub Customer Id</param>
        ''' <param name="lngFundEventDetailId">EventDetailId of the Event Detail</param>
        Function IsRegistered(ByVal strMasterCustomerId As String, ByVal lngSubCustomerID As Int32, ByVal lngFundEventDetailId As Long) As Boolean

        ''' <summary>
        ''' To create Family Member registration
        ''' </summary>
        ''' <param name="strWalkerRegistrants">Walker Registrants</param>
        ''' <param name="intFundRaisingEventRegistrantId">registrantid</param>
        ''' <returns>True or False</returns>
        Function CreateRegistrationForFamilyMember(ByVal strWalkerRegistrants As String, ByVal intFundRaisingEventRegistrantId As Long) As Boolean

        ''' <summary>
        '''To identify if given FamilyMemberfor given FamilyMaster is a registrant for the same walk with the same Walk Date....
        ''' </summary>
        ''' <param name="strWalkName">Walk Name is defined as a folder concatenated with the file number "mmddyy nnnn"</param>
        ''' <param name="strMasterCustomerId">Customer Master Customer Id</param>
        ''' <param name="lngSubCustomerID">Customer Sub Customer Id</param>
        ''' <param name="lngFundEventDetailId">EventDetailId of the Event Detail</param>
        Function AlreadyRegisteredInWalk(ByVal strWalkName As String, ByVal strMasterCustomerId As String, ByVal lngSubCustomerID As Int32, ByVal lngFundEventDetailId As Long) As System.Boolean

        ''' <summary>
        ''' Gets the postal code range array from Data Base using Country, StartPostalcode, EndPostalCode
        ''' </summary>
        ''' <returns>DataTable</returns>
        ''' <remarks>1.0 CS Maintenance</remarks>
        Function GetPostalCodeRange(ByVal Country As String, ByVal StartPostalCode As String, ByVal EndPostalCode As String) As System.Data.DataTable

        ''' <summary>
        ''' Updates the Postal Code Range Table with the Start Postal Code & End Postal Code
        ''' </summary>
        ''' <remarks>1.0 CS Maintenance</remarks>
        Sub UpdatePostalCodeRange()
        ''' <summary>
        ''' Overloading GetAddressDetailString function, which returns address detail object instead of string
        ''' </summary>
        ''' <param name="AddressId">Address Id</param>
        ''' <returns>array of IBusinessObject</returns>
        Function GetAddressDetailArray(ByVal AddressId As Long) As Core.IBusinessObject()

        ''' <summary>
        '''Get a record of AddressDetail from the array based on the Address Type Code
        ''' </summary>
        ''' <returns>ICustomerAddressDetail object</returns>
        Function GetAddressDetail(ByVal AddressDetailArray As Core.IBusinessObject(), ByVal AddressTypeCode As String) As ICustomerAddressDetail

        ''' <summary>
        ''' Overload of CustomerOrderHistories() to add new parameters ProductType and EvaluateFNDSummaries.
        ''' </summary>
        Function CustomerOrderHistories(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal FillBy As String, ByVal ContractID As String, ByVal Account As String, ByVal LineStatus As String, ByVal Subsystem As String, ByVal Donation As String, ByVal ProductType As String, ByVal EvaluateFNDSummaries As Boolean) As IOrderHistoryViewList


        ''' <summary>
        ''' Roles are added by code but deleted by record id (a Long), so a caller holding only the
        ''' role code must look up the record's id before it can call DeleteConstituentRole.
        ''' </summary>
        Sub AddConstituentRole(ByVal ConstituentRoleCode As String)


        Sub DeleteConstituentRole(ByVal ConstituentRoleId As Long)
        ''' <summary>
        ''' Takes the family contact as a master-and-sub pair, the same form as
        ''' PrimaryFamilyContactMasterCustomerId and PrimaryFamilyContactSubCustomerId.
        ''' </summary>
        Sub AssignPrimaryFamilyContact(ByVal MasterCustomerId As String, ByVal SubCustomerId As Int32)

        ''' <summary>
        ''' Takes the same master-and-sub pair as AssignPrimaryFamilyContact, so the contact being
        ''' removed is named the same way it was assigned.
        ''' </summary>
        Sub RemovePrimaryFamilyContact(ByVal MasterCustomerId As String, ByVal SubCustomerId As Int32)

        Function GetEmployeeOrderHistories(ByVal FromDate As Date, ByVal ToDate As Date) As IOrderEmployeeHistoryViewList

        ''' <summary>
        ''' Returns two sets of data for "Latest Interactions" Control in Customer Page
        ''' </summary>
        ''' <param name="Refresh">Defines whether to retrieve from Database or from the Dataset in Cache</param>
        ''' <returns>Returns the Dataset based on input parameter</returns>
        ''' <remarks>ClearCache Function can be called to clear 'Cache' for the Data instead of retrieving them again from Database</remarks>
        Function GetLatestInteractions(ByVal Refresh As Boolean, ByVal FillType As String) As DataSet

        Sub CreateSSOWebUserRecord()

        Function GetSSOLoginManager() As SSOLoginManager
        ''' <summary>
        ''' Returns two sets of data for "involvements" Control in Customer Page
        ''' </summary>
        ''' <param name="Refresh">Defines whether to retrieve from Database or from the Dataset in Cache</param>
        ''' <returns>Returns the Dataset based on input parameter</returns>
        ''' <remarks>ClearCache Function can be called to clear 'Cache' for the Data instead of retrieving them again from Database</remarks>
        Function GetInvolvementInfo(ByVal Refresh As Boolean) As DataSet

        ''' <summary>
        ''' Add filter to the Readonly Communication List
        ''' </summary>
        ''' <param name="CommunicationMethodCode">Communication Method Code</param>
        ''' <param name="IncludeInactiveRecords">Whether to filter based on Isactive, if true filter is applied.</param>
        Sub SetFilterForReadonlyCommunicationList(ByVal CommunicationMethodCode As String, ByVal IncludeInactiveRecords As Boolean)

        ''' <summary>
        ''' Consumer can pass in the Communication Method as parameter to know Whether Readonly Communication List is filtered
        ''' based on Communication method Code and IsActive Flag = True. if Filtered then Returns True, else false.
        ''' </summary>
        ''' <param name="CommunicationMethodCode">Communication Method Code</param>
        ''' <returns>Boolean Value True/False based on the Communication Method Code passed as an input</returns>
        Function IsFilterSetForReadonlyCommunicationList(ByVal CommunicationMethodCode As String) As Boolean

        ''' <summary>
        ''' Allows the consumer Code to reset the Filter on Readonly Communication List based
        ''' on Input Communication Method Code
        ''' </summary>
        ''' <param name="CommunicationMethodCode">Communication Method Code</param>
        Sub ResetReadonlyCommunicationList(ByVal CommunicationMethodCode As String)


        Function GetLastRefreshDateString() As String

        Function IsNameCredentialsValid(ByVal NameCredentials As String) As Boolean

        ''' <summary>
        ''' Five Boolean parameters sit side by side, so a call with two swapped positional
        ''' arguments still compiles. Named arguments avoid that, and when called through this
        ''' interface they must use the names exactly as declared here, BiilTo and Refrenced
        ''' included.
        ''' </summary>
        Sub SetCutomerActivitiesForDiffrentRoles(ByVal BiilTo As Boolean, ByVal PrimaryEmployer As Boolean, ByVal OnBehalfOf As Boolean, ByVal Refrenced As Boolean, ByVal RepresentingConstituent As Boolean, ByVal Subsystem As String)


        ''' <summary>
        ''' To Refetch Active order balance for the Customer
        ''' </summary>
        Sub ReFetchActiveOrderBalance()

        ''' <summary>
        ''' Function is returning a boolean value after Saving the Credit Card, so that consumer can identify
        ''' whether credit card saved successfully or not.
        ''' If the function returns False then we can assume that save failed.
        ''' </summary>
        ''' <param name="CreditCardInfo">Takes Credit card Number, Card Type and Expiration Date as a input parameters</param>
        ''' <returns>Boolean value</returns>
        ''' <remarks>This code has been written to resolve the #GEN-5 Security Fix</remarks>
        Function AddCreditCardOfRecord(ByVal CreditCardInfo As ICreditCard) As Boolean

        ''' <summary>
        ''' This Function Allows the User to Delete that particular Credit Card from the Customer Credit Card
        ''' Profiles entity Collection - Returns True or False
        ''' based on Whether credit card deleted successfully or not.
        ''' </summary>
        ''' <param name="CustomerCreditCardProfileId">Unique Identifier for the Credit
        ''' Card By which it has to be deleted</param>
        ''' <returns>Boolean value to return, whether credit card is deleted or not</returns>
        ''' <remarks>This code has been added to resolve the #GEN-5 Security Fix</remarks>
        Function DeleteCreditCardOfRecord(ByVal CustomerCreditCardProfileId As Long) As Boolean

        ''' <summary>
        ''' Function is returning a boolean value after Saving the Credit Card, so that consumer can identify
        ''' whether credit card saved successfully or not.
        ''' If the function returns False then we can assume that save failed.
        ''' </summary>
        ''' <returns>Boolean value</returns>
        ''' <remarks>This Code has been added to resolve #GEN-5 Security Fix</remarks>
        Function UpdateCreditCardOfRecord(ByVal CustomerCreditCardProfileId As Long, ByVal CreditCardInfo As ICreditCard) As Boolean

        ''' <summary>
        ''' ***Currently this function is being used for only New Sales Consultant window ***
        ''' 
        ''' This function provides the consumer and commercial product to delete the old credit card of record
        ''' and then replace it with new credit card record.
        ''' </summary>
        ''' <param name="CustomerCreditCardProfileId">Unique Identifier, which is used to make a Delete call
        ''' to data base</param>
        ''' <param name="CreditCardInfo">Takes Credit card Number, Card Type and Expiration Date as a input parameters
        ''' Which are then verified, if those are valid then they are used to create a new record</param>
        ''' <param name="OldReceiptType">Takes the previous Card Type as a input, based on that card Type
        ''' the old credit card of record can be deleted.</param>
        ''' <param name="NewReceiptType">After the old credit card has been deleted then it makes the new
        ''' credit card of record </param>
        ''' <returns>boolean value is returned to the consumer product to check whether Replace of new credit card
        ''' of record is successfull</returns>
        ''' <remarks>This function is being used only in New Sales Consultant Window... added as a part
        ''' of fixes due to a security fix announced by CALNENIX....</remarks>
        Function ReplaceCreditCard(ByVal CustomerCreditCardProfileId As Long, ByVal CreditCardInfo As ICreditCard, ByVal OldReceiptType As String, ByVal NewReceiptType As String) As Boolean

        ''' <summary>
        ''' This function Deletes the old credit card of record and inserts the record with new information.
        ''' </summary>
        ''' <param name="CustomerCreditCardProfileId">CustomerCreditCartProfileId (Unique Record Identifier)</param>
        ''' <param name="CreditCardInfo">CreditCardInfo Takes Credit card Number, Card Type and
        ''' Expiration Date as a input parameters which are then verified, if those are valid then 
        ''' they are used to create a new record</param>
        ''' <returns>returns boolean value based on the operation success.</returns>
        ''' <remarks>This function has been added as a part of resolution to the Security Fix of CALNENIX, that we should
        ''' not save the old credit card upon a change, only Replaced credit card information is to be saved....
        ''' </remarks>
        Function ReplaceCreditCard(ByVal CustomerCreditCardProfileId As Long, ByVal CreditCardInfo As ICreditCard) As Boolean

        ''' <summary>
        ''' The single Boolean picks between two forms of the returned string, and the caller passes
        ''' ToUseInReceipt to choose which.
        ''' </summary>
        Function GetSavedCreditCardStringForChooser(ByVal ToUseInReceipt As Boolean) As String

        ''' <summary>
        ''' Gets the potential one click duplicate customer.
        ''' </summary>
        ''' <returns>System.String.</returns>
        ''' <remarks>Cash_Receipts_Enhancement</remarks>
        Function GetPotentialOneClickDuplicateCustomer() As String

        ''' <summary>
        ''' This function will be called in Customer.PopulateAndSaveObjectList()
        ''' </summary>
        Function AutoPopulateInterestAreaOptIns() As Boolean

    End Interface
End Namespace
