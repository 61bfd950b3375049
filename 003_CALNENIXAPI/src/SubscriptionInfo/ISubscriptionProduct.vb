' Declares the contract for a subscription product record and for a typed collection of such
' records. The record offers most coded attributes in two forms, an ICode property and a matching
' String property. It keeps its audit and concurrency fields read-only and exposes read-only child
' collections for issues, qualification masters, audit history and audit regions, along with the
' linked IProduct. Issue schedules are built through AutoCreateIssues or AutoCreateVolumes, and
' each returns an ISubscriptionIssues. The collection narrows Item, Add, Remove and Fill to this
' record type, and its Fill takes only a ProductId.
Imports CALNENIX.API.Core
Imports CALNENIX.Enumerations.ProductInfo
Imports CALNENIX.API.ProductInfo

Namespace SubscriptionInfo
    ''' <summary>
    ''' A subscription-side record for one product, with ProductId as its only key field.
    ''' </summary>
    Public Interface ISubscriptionProduct
        Inherits IBusinessObject
        Property ProductId As Long
        ''' <summary>
        ''' Each ICode property here has a String partner with the same base name. The interface
        ''' does not link the two, so the implementation decides how a write to one shows in the
        ''' other.
        ''' </summary>
        Property FulfillmentTypeCode As ICode
        Property FulfillmentTypeCodeString As String
        Property RenewWindowCode As ICode
        Property RenewWindowCodeString As String
        Property RenewWindowNumber As Integer
        Property CutoffWindowCode As ICode
        Property CutoffWindowCodeString As String
        Property CutoffWindowNumber As Integer
        Property SpecialShippingFlag As Boolean
        Property StartIssueCode As ICode
        Property StartIssueCodeString As String
        Property DefaultGraceUnits As Integer
        Property StartDateChngFlag As Boolean
        Property EndDateChngFlag As Boolean
        Property IndustryFlag As Boolean
        Property JobTitleFlag As Boolean
        Property JobFunctionFlag As Boolean
        Property CompanySizeFlag As Boolean
        Property SicCodeFlag As Boolean
        ''' <summary>
        ''' Audit and concurrency members have no setter, so callers cannot set who changed the
        ''' record, or when, through this contract.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        ''' <summary>
        ''' These child collections are read-only references, so callers cannot swap the collection
        ''' object for another.
        ''' </summary>
        ReadOnly Property Issues As ISubscriptionIssues
        ReadOnly Property QualMasters As ISubscriptionQualMasters
        Property UpdateTranscriptServiceDateFlag As Boolean
        Property AuditAgencyCode As ICode
        Property AuditAgencyCodeString As String
        ReadOnly Property Subsystem As String
        ReadOnly Property Product As IProduct
        ReadOnly Property AuditReportHistory As ISubscriptionAuditHistories
        ReadOnly Property AuditRegionMasters As ISubscriptionAuditRegionMasters
        ReadOnly Property IssueIntervalList As ICodeList
        Property IssueInterval As String
        ReadOnly Property NextSystemIssueId As Integer
        Property NextIssueDate As Date
        ''' <summary>
        ''' Both flags are read-only. Nothing in the contract stops both from returning the same
        ''' value.
        ''' </summary>
        ReadOnly Property IsIssueBased As Boolean
        ReadOnly Property IsVolumeBased As Boolean
        ''' <summary>
        ''' Unlike Issues, this issue collection has a setter, so callers can replace it outright.
        ''' </summary>
        Property IssueStartAndEndDateList As ISubscriptionIssues
        Property ICNCode As String
        Property DigitalEditionFlag As Boolean
        Property PrintEditionFlag As Boolean
        Property FieldServed As String
        Property ShippingLocation As ICode
        Property ShippingLocationString As String
        Property ShippingCountry As ICode
        Property ShippingCountryString As String
        Property UseCentralQualificationDataFlag As Boolean
        Property ProvideEmailAlertOptOut As Boolean
        Property FrequencyCode As ICode
        Property FrequencyCodeString As String
        ReadOnly Property LastFulFilledIssueDate As Date

        ''' <summary>
        ''' Omitted optional arguments arrive as fixed values. IssueStartDate arrives as Nothing,
        ''' which for a Date is its default of midnight, 1 January, year 1. MailOffsetDays arrives
        ''' as -1 and IsBusinessDay as False. An implementation sees exactly those values when the
        ''' caller leaves them out.
        ''' </summary>
        Function AutoCreateIssues(
            ByVal NoOfIssues As Integer,
            ByVal IssueInterval As ProductInfoEnumerations.IssueInterval,
            ByVal StartIssue As Integer,
            Optional ByVal IssueStartDate As Date = Nothing,
            Optional ByVal MailOffsetDays As Integer = -1,
            Optional ByVal IsBusinessDay As Boolean = False
        ) As ISubscriptionIssues
        ''' <summary>
        ''' As with AutoCreateIssues, an omitted VolumeStartDate arrives as the default Date, and an
        ''' omitted MailOffsetDays or StartVolumeNo arrives as -1.
        ''' </summary>
        Function AutoCreateVolumes(
            ByVal NoOfVolumes As Integer,
            ByVal IssuesPerVolume As Integer,
            ByVal IssueInterval As ProductInfoEnumerations.IssueInterval,
            Optional ByVal VolumeStartDate As Date = Nothing,
            Optional ByVal MailOffsetDays As Integer = -1,
            Optional ByVal StartVolumeNo As Integer = -1
        ) As ISubscriptionIssues

        ''' <summary>
        ''' Takes a region code, a description and a break code as plain strings and returns a
        ''' single region master record.
        ''' </summary>
        Function CreateAuditRegionMaster(ByVal AuditRegionCode As String, ByVal Description As String, ByVal AuditRegionBreakCode As String) As ISubscriptionAuditRegionMaster
        Function AlternateDigitalProductExists() As Boolean
        ''' <summary>
        ''' Returns a non-generic Hashtable, so callers must cast its keys and values themselves.
        ''' </summary>
        Function GetUSAHolidays(ByVal Year As Integer) As Hashtable
        Function AlternatePrintProductExists() As Boolean
        ''' <summary>
        ''' When called with no argument, IsSingleIssueSale is False.
        ''' </summary>
        Sub SetIssueStartAndEndDateList(Optional ByVal IsSingleIssueSale As Boolean = False)
    End Interface

    ''' <summary>
    ''' A typed view over IBusinessObjectCollection for subscription product records.
    ''' </summary>
    Public Interface ISubscriptionProducts
        Inherits IBusinessObjectCollection
        ''' <summary>
        ''' Marked Default, so callers can write products(i) instead of products.Item(i). Overloads
        ''' keeps same-named base members with other signatures reachable.
        ''' </summary>
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionProduct

        Function CreateNew() As ISubscriptionProduct
        Function AddNew() As ISubscriptionProduct
        ''' <summary>
        ''' Returns an Integer for the added item, as in the base collection pattern.
        ''' </summary>
        Overloads Function Add(ByVal Item As ISubscriptionProduct) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionProduct)

        ''' <summary>
        ''' Takes only ProductId as its argument.
        ''' </summary>
        Overloads Sub Fill(
            ByVal ProductId As Long
        )

    End Interface

End Namespace
