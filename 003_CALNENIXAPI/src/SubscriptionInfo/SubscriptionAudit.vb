' Declares the contracts for subscription audit data: audit statistics records with their
' statement details, audit region masters with their region details, a read-only audit view, and
' new/renewal records with their statement details. Each record interface inherits IBusinessObject
' and has a collection interface inheriting IBusinessObjectCollection, which re-declares Item,
' CreateNew, AddNew, Add and Remove with the specific record type. A parent reaches its children
' through a read-only Details property. Stats and new/renewal detail rows carry the parent's id,
' and a region detail carries a read-only AuditRegionMaster reference plus the AuditRegionCode.
' Most collections expose a keyed Fill overload; the audit view list declares none.
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.CustomerInfo

Namespace SubscriptionInfo

#Region " Subscription Audit stats "

    ' Changes for the Subscription Audit File functionality
    Public Interface ISubscriptionAuditStats
        Inherits IBusinessObject

        ''' <summary>
        ''' Primary key of a stats record; ISubscriptionAuditStatsDetail repeats it as
        ''' SubAuditStatsId, which is what links a detail row back to this record.
        ''' </summary>
        Property SubAuditStatsId() As Long
        Property SubIssueFulfillmentId() As Long
        ''' <summary>
        ''' Coded values come in pairs: an ICode property and a String property with the same base
        ''' name. The interface does not say how the two stay consistent, so when setting one, check
        ''' how the implementation treats the other.
        ''' </summary>
        Property CustomerClassCode() As ICode
        Property CustomerClassCodeString() As String
        Property CustomerStatusCode() As ICode
        Property CustomerStatusCodeString() As String
        Property AddressLabel() As String
        Property LineStatusCode() As ICode
        Property LineStatusCodeString() As String
        Property FulfillStatusCode() As ICode
        Property FulfillStatusCodeString() As String
        Property RateStructure() As ICode
        Property RateStructureString() As String
        Property RateCode() As ICode
        Property RateCodeString() As String
        Property BaseExtendedAmount() As Decimal
        Property BaseUnitPrice() As Decimal
        Property BaseTotalAmount() As Decimal
        ''' <summary>
        ''' Date is a value type, so these date properties cannot be Nothing; an unset date reads
        ''' back as the type's default value rather than as a null.
        ''' </summary>
        Property CycleBeginDate() As Date
        Property CycleEndDate() As Date
        Property PaymentTotal() As Decimal
        Property LastPaymentDate() As Date
        ''' <summary>
        ''' QualifiedFlag, QualifiedPaidFlag and the later PaidFlag are declared as three separate
        ''' Boolean properties. The contract does not derive any one of them from the others.
        ''' </summary>
        Property QualifiedFlag() As Boolean
        Property QualifiedPaidFlag() As Boolean
        Property QualDate() As Date
        ''' <summary>
        ''' Both QualMethodCode/QualDate here and QualificationMethodCode/QualificationDate further
        ''' down are declared. Nothing in the contract ties one pair to the other.
        ''' </summary>
        Property QualMethodCode() As ICode
        Property QualMethodCodeString() As String
        Property QualBatch() As String
        Property IndustryCode() As ICode
        Property IndustryCodeString() As String
        Property IndustryQualDate() As Date
        Property CompanySizeCode() As ICode
        Property CompanySizeCodeString() As String
        Property CompanyQualDate() As Date
        Property JobTitleCode() As ICode
        Property JobTitleCodeString() As String
        Property JobTitleQualDate() As Date
        Property JobFunctionCode() As ICode
        Property JobFunctionCodeString() As String
        Property JobFunctionQualDate() As Date
        Property SicCode() As ICode
        Property SicCodeString() As String
        Property SicQualDate() As Date

        ''' <summary>
        ''' The audit columns and ConcurrencyId have no setters, so callers cannot assign them
        ''' through this interface; only the implementing class can supply their values.
        ''' </summary>
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MarketCode() As ICode
        Property MarketCodeString() As String
        Property NthControlSeq() As Integer
        Property PaidFlag() As Boolean
        Property OrderLineStatus() As ICode
        Property OrderLineStatusString() As String
        Property OrderDate() As Date
        Property SubscriptionLength() As Decimal
        Property OrderQuantity() As Long
        Property RateAmount() As Decimal
        Property PostExpireFlag() As Boolean
        Property CountryCode() As String
        Property StateCode() As String
        Property PostalCode() As String
        Property QualificationDate() As Date
        Property QualificationMethodCode() As ICode
        Property QualificationMethodCodeString() As String
        Property QualificationSourceCode() As ICode
        Property QualificationSourceCodeString() As String
        Property QualificationCode() As ICode
        Property QualificationCodeString() As String
        Property AddressAnalysisCode() As ICode
        Property AddressAnalysisCodeString() As String
        Property AuditTypeCode() As ICode
        Property AuditTypeCodeString() As String
        Property AddFlag() As Boolean
        ''' <summary>
        ''' AuditRegionBreakCode is a plain String, while AuditRegionCode and AuditRegionSubCode are
        ''' ICode/String pairs. The same string-typed break code also appears on
        ''' ISubscriptionAuditRegionMaster.
        ''' </summary>
        Property AuditRegionBreakCode() As String
        Property AuditRegionCode() As ICode
        Property AuditRegionCodeString() As String
        Property AuditRegionSubCode() As ICode
        Property AuditRegionSubCodeString() As String
        ''' <summary>
        ''' Details is read-only, so callers change the statement rows through the returned
        ''' collection's members and cannot swap in another collection.
        ''' </summary>
        ReadOnly Property Details() As ISubscriptionAuditStatsDetails
    End Interface

    ''' <summary>
    ''' One statement row belonging to a stats record. It holds a Paragraph and two free-text detail
    ''' strings, dated by StatementDate.
    ''' </summary>
    Public Interface ISubscriptionAuditStatsDetail
        Inherits IBusinessObject

        Property SubAuditStatsDetailId() As Long
        Property SubAuditStatsId() As Long
        Property StatementDate() As Date
        Property Paragraph() As String
        Property Detail1() As String
        Property Detail2() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
    End Interface

    Public Interface ISubscriptionAuditStatsDetails
        Inherits IBusinessObjectCollection

        'Returns one statement detail at a time.
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionAuditStatsDetail

        ''' <summary>
        ''' Overloads adds this signature alongside the base collection's Fill. The parameter is
        ''' named after the detail's own key, not after the parent's SubAuditStatsId.
        ''' </summary>
        Overloads Sub Fill(ByVal SubAuditStatsDetailId As Long)

        ''' <summary>
        ''' Shadows hides the base CreateNew so that callers get the typed detail back without a
        ''' cast. AddNew is a separate member with the same return type.
        ''' </summary>
        Shadows Function CreateNew() As ISubscriptionAuditStatsDetail
        Function AddNew() As ISubscriptionAuditStatsDetail
        Overloads Function Add(ByVal Item As ISubscriptionAuditStatsDetail) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionAuditStatsDetail)

    End Interface
    ''' <summary>
    ''' Typed collection of stats records, with the same member pattern as the details collection
    ''' above.
    ''' </summary>
    Public Interface ISubscriptionAuditStatsList
        Inherits IBusinessObjectCollection

        ''' <summary>
        ''' Because the property is marked Default, callers can index the list directly, as list(i),
        ''' and get an ISubscriptionAuditStats back.
        ''' </summary>
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionAuditStats

        Overloads Sub Fill(ByVal SubAuditStatsId As Long)

        Shadows Function CreateNew() As ISubscriptionAuditStats
        Function AddNew() As ISubscriptionAuditStats
        Overloads Function Add(ByVal Item As ISubscriptionAuditStats) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionAuditStats)

    End Interface


    ' REGION Bll for Audit reports
    Public Interface ISubscriptionAuditRegionMaster
        Inherits IBusinessObject

        ''' <summary>
        ''' Region master keyed by the audit agency and the region code. Its SortOrder is an
        ''' Integer, and its break code is a free string.
        ''' </summary>
        Property AuditAgencyCode() As ICode
        Property AuditAgencyCodeString() As String
        Property AuditRegionBreakCode() As String
        Property Description() As String
        Property SortOrder() As Integer

        'Read-only properties
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Region details hang off the master. Each detail points back to the master through its
        ''' own read-only AuditRegionMaster property.
        ''' </summary>
        ReadOnly Property Details() As ISubscriptionAuditRegionDetails
        Property AuditRegionCode() As String
        ''' <summary>
        ''' This factory takes only the country code, state code and description. The
        ''' collection-level CreateAuditRegionDetail also takes the agency and region codes as its
        ''' first two arguments.
        ''' </summary>
        Function CreateAuditRegionDetail(ByVal CountryCode As String, ByVal StateCode As String, ByVal Description As String) As ISubscriptionAuditRegionDetail
    End Interface

    Public Interface ISubscriptionAuditRegionMasters
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionAuditRegionMaster

        ''' <summary>
        ''' Fill is keyed by two strings, the agency code and the region code, rather than by a
        ''' numeric id.
        ''' </summary>
        Overloads Sub Fill(ByVal AuditAgencyCode As String, ByVal AuditRegionCode As String)
        ''' <summary>
        ''' Takes its four arguments in this order: agency code, region code, description, break
        ''' code. They are all strings, so a swapped argument still compiles.
        ''' </summary>
        Function CreateAuditRegionMaster(ByVal AgencyCode As String, ByVal RegionCode As String, ByVal Description As String, ByVal RegionBreakCode As String) As ISubscriptionAuditRegionMaster

        Shadows Function CreateNew() As ISubscriptionAuditRegionMaster
        Function AddNew() As ISubscriptionAuditRegionMaster
        Overloads Function Add(ByVal Item As ISubscriptionAuditRegionMaster) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionAuditRegionMaster)

    End Interface


    ''' <summary>
    ''' One region row under a master, identified by its country code and state code, with an
    ''' optional postal-code prefix.
    ''' </summary>
    Public Interface ISubscriptionAuditRegionDetail
        Inherits IBusinessObject

        Property AuditAgencyCode() As ICode
        Property AuditAgencyCodeString() As String
        Property SortOrder() As Integer
        Property Description() As String

        'Read-only properties
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Read-only back reference to the owning master. AuditRegionCode below is a settable plain
        ''' string, separate from this reference.
        ''' </summary>
        ReadOnly Property AuditRegionMaster() As ISubscriptionAuditRegionMaster
        Property CountryCode() As ICode
        Property CountryCodeString() As String
        Property StateCode() As ICode
        Property StateCodeString() As String
        Property AuditRegionCode() As String
        ''' <summary>
        ''' Has no setter, so the continent name can only come from the implementation.
        ''' </summary>
        ReadOnly Property AuditContinentName() As String
        ''' <summary>
        ''' Declared as a settable string that is matched against the start of a postal code. The
        ''' interface itself performs no matching.
        ''' </summary>
        Property PostalCodeStartsWith() As String

    End Interface

    Public Interface ISubscriptionAuditRegionDetails
        Inherits IBusinessObjectCollection

        'Returns one Region Detail at a time.
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionAuditRegionDetail

        ''' <summary>
        ''' Fill takes four string filters, in this order: agency, region, country, state.
        ''' </summary>
        Overloads Sub Fill(ByVal AuditAgencyCode As String, ByVal AuditRegionCode As String, ByVal CountryCode As String, ByVal StateCode As String)
        Function CreateAuditRegionDetail(ByVal AgencyCode As String, ByVal RegionCode As String, ByVal CountryCode As String, _
                                       ByVal StateCode As String, ByVal Description As String) As ISubscriptionAuditRegionDetail

        Shadows Function CreateNew() As ISubscriptionAuditRegionDetail
        Function AddNew() As ISubscriptionAuditRegionDetail
        Overloads Function Add(ByVal Item As ISubscriptionAuditRegionDetail) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionAuditRegionDetail)

    End Interface

    ''' <summary>
    ''' Every member of the audit view is read-only, so the view is consumed and cannot be edited
    ''' through this interface.
    ''' </summary>
    Public Interface ISubscriptionAuditView
        Inherits IBusinessObject

        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property Publication() As String
        ReadOnly Property AuditedIssueNumber() As String
        ReadOnly Property AuditedIssueDate() As Date
        ReadOnly Property CustomerType() As String
        ReadOnly Property CustomerName() As String
        ReadOnly Property JobTitle() As String
        ReadOnly Property Address1() As String
        ReadOnly Property Address2() As String
        ReadOnly Property Address3() As String
        ReadOnly Property Address4() As String
        ReadOnly Property City() As String
        ReadOnly Property State() As String
        ReadOnly Property Zip() As String
        ReadOnly Property Country() As String
        ReadOnly Property OrderNumber() As String
        ReadOnly Property OrderStartIssueDate() As Date
        ReadOnly Property OrderEndIssueDate() As Date
        ReadOnly Property OrderLineNumber() As Decimal
        ReadOnly Property SubscriptionLength() As Decimal
        ReadOnly Property OrderStartIssueNumber() As String
        ReadOnly Property OrderEndIssueNumber() As String
        ''' <summary>
        ''' NoOfIssues, Copies and OrderPrice are typed as String here, whereas similar quantities
        ''' on the stats and new/renewal records are numeric. Callers must convert them before doing
        ''' arithmetic.
        ''' </summary>
        ReadOnly Property NoOfIssues() As String
        ReadOnly Property Copies() As String
        ReadOnly Property OrderPrice() As String
        ReadOnly Property QualificationStatus() As String
        ReadOnly Property QualificationType() As String
        ReadOnly Property QualificationDate() As Date
        ReadOnly Property Subqualmeth() As String
        ReadOnly Property Subindustry() As String
        ReadOnly Property Subjobfun() As String
        ReadOnly Property Sunjobtitle() As String
        ReadOnly Property Subsiccode() As String
        ReadOnly Property Subcompsize() As String
        ReadOnly Property PaidFlag() As Boolean
        ReadOnly Property AddressAnalysisCode() As ICode
        ReadOnly Property AddressAnalysisCodeString() As String
        ReadOnly Property ProcessDate() As Date
    End Interface
    ''' <summary>
    ''' Collection of view rows. Unlike the other collections in this file, it declares no Fill
    ''' overload.
    ''' </summary>
    Public Interface ISubscriptionAuditViewList
        Inherits IBusinessObjectCollection

        'Returns one Audit record at a time.
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionAuditView

        Shadows Function CreateNew() As ISubscriptionAuditView
        Function AddNew() As ISubscriptionAuditView
        Overloads Function Add(ByVal Item As ISubscriptionAuditView) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionAuditView)

    End Interface


    ' Sub Audit-New-renew file to accomodate multiple products
    Public Interface ISubscriptionAuditNewRenewal
        Inherits IBusinessObject

        ''' <summary>
        ''' Key of a new/renewal record; ISubscriptionAuditNewRenewalDetail carries the same value
        ''' as SubAuditNewRenewalId.
        ''' </summary>
        Property SubAuditNewRenewalId() As Long
        Property OrganizationId() As String
        Property AuditAgencyCode() As ICode
        Property AuditAgencyCodeString() As String
        Property OrganizationUnitId() As String
        Property ParentProduct() As String
        Property ProductCode() As String
        Property IssueDate() As Date
        Property OrderNumber() As String
        Property OrderLineNumber() As Decimal
        Property OrderDate() As Date
        Property RenewalDate() As Date
        Property CycleBeginDate() As Date
        Property CycleEndDate() As Date
        Property NewRenewalFlag() As Boolean
        Property OrderQuantity() As Long
        Property MembershipSubCode() As ICode
        Property MembershipSubCodeString() As String
        ''' <summary>
        ''' RateStructure here is a plain String, while on ISubscriptionAuditStats it is an ICode
        ''' with a String twin. Values do not map one-to-one between the two types.
        ''' </summary>
        Property RateStructure() As String
        Property RateCode() As ICode
        Property RateCodeString() As String
        Property Price() As Decimal
        Property Length() As Decimal
        Property Issues() As Decimal
        Property QualificationCode() As ICode
        Property QualificationCodeString() As String
        Property HowOrderedCode() As ICode
        Property HowOrderedCodeString() As String
        Property IncentiveCode() As ICode
        Property IncentiveCodeString() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Read-only collection of statement rows for this new/renewal record, following the same
        ''' pattern as the stats record's Details.
        ''' </summary>
        ReadOnly Property Details() As ISubscriptionAuditNewRenewalDetails

    End Interface
    Public Interface ISubscriptionAuditNewRenewals
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionAuditNewRenewal

        Shadows Function CreateNew() As ISubscriptionAuditNewRenewal

        Function AddNew() As ISubscriptionAuditNewRenewal
        Overloads Function Add(ByVal Item As ISubscriptionAuditNewRenewal) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionAuditNewRenewal)

        ''' <summary>
        ''' Fill takes one Long key, following the shape of the stats list's Fill; here it is
        ''' declared after Remove.
        ''' </summary>
        Overloads Sub Fill(ByVal SubAuditNewRenewalId As Long)
    End Interface

    ''' <summary>
    ''' Statement row for a new/renewal record. Compared with ISubscriptionAuditStatsDetail, it
    ''' declares Detail1 but no Detail2.
    ''' </summary>
    Public Interface ISubscriptionAuditNewRenewalDetail
        Inherits IBusinessObject

        Property SubAuditNewRenewalDetailId() As Long
        Property SubAuditNewRenewalId() As Long
        Property StatementDate() As Date
        Property Paragraph() As String
        Property Detail1() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
    End Interface

    Public Interface ISubscriptionAuditNewRenewalDetails
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionAuditNewRenewalDetail

        Shadows Function CreateNew() As ISubscriptionAuditNewRenewalDetail

        Function AddNew() As ISubscriptionAuditNewRenewalDetail
        Overloads Function Add(ByVal Item As ISubscriptionAuditNewRenewalDetail) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionAuditNewRenewalDetail)

        ''' <summary>
        ''' As in the stats details collection, the parameter is named after the detail's own key
        ''' rather than the parent's SubAuditNewRenewalId.
        ''' </summary>
        Overloads Sub Fill(ByVal SubAuditNewRenewalDetailId As Long)
    End Interface

#End Region

End Namespace
