' Declares the contracts for a product's issues and supplements, their article and fulfillment
' children, advertising page views and postal zone cost tables. The triple ProductId, IssueSeq and
' SupplementSeq appears on issues, fulfillments and ad-page views, and it is what
' ISubscriptionIssues.Fill takes. ISubscriptionIssue.Fulfillments leads to fulfillment rows. Each
' ISubscriptionIssueFulfillment leads back through IssueInfo and on to an ISubscriptionAuditStats
' through AuditStatistics. Postal zone masters hold detail rows that pair destination postal
' bounds with a Cost.
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.CustomerInfo

Namespace SubscriptionInfo

#Region " SubscriptionIssue "

    Public Interface ISubscriptionIssue
        Inherits IBusinessObject

        ''' <summary>
        ''' The three Long key fields match the three parameters of ISubscriptionIssues.Fill.
        ''' CreateSupplement on that collection also returns this type.
        ''' </summary>
        Property ProductId() As Long
        Property IssueSeq() As Long
        Property SupplementSeq() As Long

        Property Volume() As Integer
        Property Issue() As String
        Property Description() As String
        Property IssueDate() As Date
        Property FulfillDate() As Date
        Property MailDate() As Date
        ''' <summary>
        ''' AvailableQuantity is settable like the other counts, so the interface imposes no formula
        ''' linking it to the ordered, damaged or fulfilled quantities.
        ''' </summary>
        Property OrderedQuantity() As Long
        Property DamagedQuantity() As Long
        Property FulfilledQuantity() As Long
        Property BackIssuesQuantity() As Long
        Property SingleCopyQuantity() As Long
        Property AvailableQuantity() As Long

        ''' <summary>
        ''' Page counts are Integer here, while the Calculated page properties further down are
        ''' Decimal and can be fractional.
        ''' </summary>
        Property Pages() As Integer
        Property StartPage() As Integer
        Property AdvertisingPages() As Integer

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property Articles() As ISubscriptionArticles
        ReadOnly Property Fulfillments() As ISubscriptionIssueFulfillments
        ''' <summary>
        ''' IsIssueDateValid, IsMailDateValid and IssueEndDate are read-only, so callers cannot set
        ''' them.
        ''' </summary>
        ReadOnly Property IsIssueDateValid() As Boolean
        ReadOnly Property IsMailDateValid() As Boolean
        ReadOnly Property Product() As IProduct
        ReadOnly Property IssueEndDate() As Date
        ReadOnly Property IsProductIssueBased() As Boolean

        Property AdvertisingDisplayAdPages() As Integer
        Property AdvertisingClassifiedAdPages() As Integer
        Property AdSpaceCloseDate() As Date
        Property DigitalFileDueDate() As Date
        Property ArtDueDate() As Date
        Property CopyDueDate() As Date
        Property CameraReadyDueDate() As Date

        ''' <summary>
        ''' AdvertisingPercent and its Calculated counterparts are read-only Decimals, while the
        ''' display and classified page inputs above them are settable Integers.
        ''' </summary>
        ReadOnly Property AdvertisingPercent() As Decimal

        ReadOnly Property IsFulfilled() As Boolean

        ReadOnly Property CalculatedAdvertisingPercent() As Decimal

        ReadOnly Property CalculatedAdvertisingPages() As Decimal
        ReadOnly Property CalculatedDisplayAdPages() As Decimal
        ReadOnly Property CalculatedClassifiedAdPages() As Decimal

        Property ReplacementQTY() As Long

        ''' <summary>
        ''' PageNumber defaults to 0 when it is omitted, so CreateArticle(t, d, c) makes the same
        ''' call as CreateArticle(t, d, c, 0).
        ''' </summary>
        Function CreateArticle(ByVal Title As String, ByVal Description As String, ByVal ArticleClassCode As String, Optional ByVal PageNumber As Integer = 0) As ISubscriptionArticle
    End Interface

#End Region

#Region " SubscriptionIssues "

    ''' <summary>
    ''' A typed collection of issues, with builders for single issues, supplements and whole
    ''' volumes, two bulk delete methods, and GetUpdateCommand, which returns an IRequestSet.
    ''' </summary>
    Public Interface ISubscriptionIssues
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionIssue

        Shadows Function CreateNew() As ISubscriptionIssue
        Function AddNew() As ISubscriptionIssue
        Overloads Function Add(ByVal Item As ISubscriptionIssue) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionIssue)

        Overloads Sub Fill(ByVal ProductId As Long, ByVal IssueSeq As Long, ByVal SupplementSeq As Long)

        ''' <summary>
        ''' A Hashtable is untyped, so its keys and values come back as Object and must be cast by
        ''' the caller.
        ''' </summary>
        ReadOnly Property VolumeFirstLastIssueDateTable() As Hashtable

        Property IsAutoGeneratingIssues() As Boolean


        ''' <summary>
        ''' Omitted optionals take their declared defaults, so CreateIssue(d) passes StartIssue 0
        ''' and MailOffsetDays -1. The parameterless CreateIssue below is a separate overload.
        ''' </summary>
        Function CreateIssue(ByVal IssueDate As Date, _
                                Optional ByVal StartIssue As Integer = 0, _
                                Optional ByVal MailOffsetDays As Integer = -1, _
                                Optional ByVal IssueDescription As String = "") As ISubscriptionIssue
        Function CreateSupplement(ByVal SupplementForIssueNumber As Integer, ByVal SupplementIssuesDate As Date) As ISubscriptionIssue
        ''' <summary>
        ''' CreateVolume reports its outcome as a Boolean rather than returning the issues it
        ''' builds. Its MailOffsetDays defaults to -1, as in CreateIssue.
        ''' </summary>
        Function CreateVolume(ByVal VolumeNumber As Integer, ByVal IssuesPerVolume As Integer, ByVal IssueInterval As CALNENIX.Enumerations.ProductInfo.ProductInfoEnumerations.IssueInterval, ByVal VolumeStartDate As Date, ByVal NoOfVolumes As Integer, Optional ByVal MailOffsetDays As Integer = -1) As Boolean
        Function CreateIssue() As ISubscriptionIssue

        Function GetIssueStartDate() As Date
        ''' <summary>
        ''' GetIssueInterval returns a plain Integer, not the IssueInterval enumeration that
        ''' CreateVolume takes.
        ''' </summary>
        Function GetIssueInterval() As Integer
        Function GetNextSystemIssueId() As Long

        ''' <summary>
        ''' DeleteIssues and DeleteSupplements each take a starting item and a product id, and
        ''' report their result as a Boolean.
        ''' </summary>
        Function DeleteIssues(ByVal StartingIssue As ISubscriptionIssue, ByVal ProductId As Integer) As Boolean
        Function DeleteSupplements(ByVal StartingSupplement As ISubscriptionIssue, ByVal ProductId As Integer) As Boolean
        Function GetUpdateCommand() As CALNENIX.Interfaces.IRequestSet

    End Interface

#End Region

#Region " Subscription Issue Advertising Ad Pages "

    ''' <summary>
    ''' A read-only row of ad page counts keyed by organization, unit, media code and the issue
    ''' triple. Its page counts are Decimal, unlike the Integer ad page inputs on
    ''' ISubscriptionIssue.
    ''' </summary>
    Public Interface ISubscriptionIssueAdvertisingAdPagesView
        Inherits IBusinessObject

        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property MediaCode() As ICode
        ReadOnly Property MediaCodeString() As String
        ReadOnly Property ProductId() As Long
        ReadOnly Property IssueSeq() As Long
        ReadOnly Property SupplementSeq() As Long
        ReadOnly Property ClassifiedAdPages() As Decimal
        ReadOnly Property DisplayAdPages() As Decimal
    End Interface

    Public Interface ISubscriptionIssueAdvertisingAdPagesViewList
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionIssueAdvertisingAdPagesView

        Shadows Function CreateNew() As ISubscriptionIssueAdvertisingAdPagesView
        Function AddNew() As ISubscriptionIssueAdvertisingAdPagesView
        Overloads Function Add(ByVal Item As ISubscriptionIssueAdvertisingAdPagesView) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionIssueAdvertisingAdPagesView)

        ''' <summary>
        ''' Fill takes eight values that line up with the view's fields, with MediaCode passed as a
        ''' String, rather than a single id.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MediaCode As String, ByVal ProductId As Long, ByVal IssueSeq As Long, ByVal SupplementSeq As Long, ByVal ClassifiedAdPages As Decimal, ByVal DisplayAdPages As Decimal)
    End Interface

#End Region

#Region " Subscription Issue Fulfillment "

    ''' <summary>
    ''' A fulfillment row that carries the issue triple, customer and address ids, order number and
    ''' line, and revenue fields. Read-only properties lead from it to the issue, address, order and
    ''' customer objects.
    ''' </summary>
    Public Interface ISubscriptionIssueFulfillment
        Inherits IBusinessObject

        Property SubIssueFulfillmentId() As Long
        Property ProductId() As Long
        Property IssueSeq() As Long
        Property SupplementSeq() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ParentProduct() As String
        Property ProductCode() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property CustomerAddressId() As Long
        Property AddressTypeCode() As ICode
        Property AddressTypeCodeString() As String
        Property Subsystem() As String
        Property OrderNumber() As String
        Property OrderLineNumber() As Integer
        Property SubRateStructure() As ICode
        Property SubRateStructureString() As String
        Property SubRateCode() As ICode
        Property SubRateCodeString() As String
        Property FulfilledQuantity() As Long
        Property FulfillDate() As Date
        Property IssueFulfillTypeCode() As ICode
        Property IssueFulfillTypeCodeString() As String
        Property RevenueRecogTransaction() As Long
        Property RevenueAmount() As Decimal
        Property ReportingJobId() As Long

        ''' <summary>
        ''' Only AddedBy and AddedOn are exposed here; unlike the other business objects in these
        ''' files, there are no Changed or ConcurrencyId members.
        ''' </summary>
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date

        ''' <summary>
        ''' AuditStatistics returns the audit stats type, which itself declares a
        ''' SubIssueFulfillmentId field.
        ''' </summary>
        ReadOnly Property AuditStatistics() As ISubscriptionAuditStats
        Property IssueDate() As Date
        Property OrderAddressHistoryId() As Long
        ReadOnly Property IssueInfo() As ISubscriptionIssue
        ReadOnly Property AddressInfo() As IOrderAddressHistory
        ReadOnly Property OrderInfo() As IOrderDetail
        Property OrderNoFromOrderEntry() As String
        ReadOnly Property CustomerInfo() As ICustomer
        ReadOnly Property IsLineCancelled() As Boolean
        ''' <summary>
        ''' PrintEditionFlag and DigitalEditionFlag are independent Booleans, so both, either or
        ''' neither can be set through this interface.
        ''' </summary>
        Property PrintEditionFlag() As Boolean
        Property DigitalEditionFlag() As Boolean
        Property DigitalSubscriberEmailAddress() As String
        Property TransferPrintDigitalCode() As ICode
        Property TransferPrintDigitalCodeString() As String
    End Interface

    Public Interface ISubscriptionIssueFulfillments
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionIssueFulfillment

        Shadows Function CreateNew() As ISubscriptionIssueFulfillment
        Function AddNew() As ISubscriptionIssueFulfillment
        Overloads Function Add(ByVal Item As ISubscriptionIssueFulfillment) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionIssueFulfillment)

        Overloads Sub Fill(ByVal SubIssueFulfillmentId As Long)
    End Interface

#End Region

#Region " Subscription Postal Zone "

    ''' <summary>
    ''' The three codes here are the values ISubscriptionPostalZoneMasters.Fill takes. The master's
    ''' rows are reached through Details.
    ''' </summary>
    Public Interface ISubscriptionPostalZoneMaster
        Inherits IBusinessObject

        Property ShipViaCode() As ICode
        Property ShipViaCodeString() As String
        Property ShipLocationCode() As ICode
        Property ShipLocationCodeString() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property Details() As ISubscriptionPostalZoneDetails

        Property ShipCountryCode() As ICode
        Property ShipCountryCodeString() As String
    End Interface

    Public Interface ISubscriptionPostalZoneMasters
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionPostalZoneMaster

        Sub Fill(ByVal ShipViaCode As String, ByVal ShipCountryCode As String, ByVal ShipLocationCode As String)

        Shadows Function CreateNew() As ISubscriptionPostalZoneMaster
        Function AddNew() As ISubscriptionPostalZoneMaster
        Overloads Function Add(ByVal Item As ISubscriptionPostalZoneMaster) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionPostalZoneMaster)
    End Interface

    Public Interface ISubscriptionPostalZoneDetail
        Inherits IBusinessObject

        Property SubPostalZoneDetailId() As Long
        Property ShipViaCode() As ICode
        Property ShipViaCodeString() As String
        Property ShipLocationCode() As ICode
        Property ShipLocationCodeString() As String
        ''' <summary>
        ''' DestPostalLow and DestPostalHigh are Strings, not numbers, so postal codes with letters
        ''' or leading zeros fit as they are. Cost is a Decimal.
        ''' </summary>
        Property DestPostalLow() As String
        Property DestPostalHigh() As String
        Property Cost() As Decimal

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        Property ShipCountryCode() As ICode
        Property ShipCountryCodeString() As String
        Property DestCountryCode() As ICode
        Property DestCountryCodeString() As String
        ''' <summary>
        ''' ZoneId and StateCode add to the ship via, location and country fields that the master
        ''' also holds.
        ''' </summary>
        Property ZoneId() As String
        Property StateCode() As ICode
        Property StateCodeString() As String
    End Interface

    Public Interface ISubscriptionPostalZoneDetails
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionPostalZoneDetail

        ''' <summary>
        ''' Fill takes one SubPostalZoneDetailId, while the master list's Fill takes three code
        ''' strings.
        ''' </summary>
        Sub Fill(ByVal SubPostalZoneDetailId As Long)

        Shadows Function CreateNew() As ISubscriptionPostalZoneDetail
        Function AddNew() As ISubscriptionPostalZoneDetail
        Overloads Function Add(ByVal Item As ISubscriptionPostalZoneDetail) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionPostalZoneDetail)
    End Interface

#End Region
End Namespace
