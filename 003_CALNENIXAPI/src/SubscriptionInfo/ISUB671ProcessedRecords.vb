' Declares processed SUB671 records and their list, plus a skipped-record list type, following the
' SUB670 interfaces with ReportingJobId and RecordNumber as Fill's arguments. The processed record
' has the same order line, product, rate, issue, supplement, grace and zone properties as
' ISUB670ProcessedRecords, but it has no MergeId.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.OrderInfo

Namespace SubscriptionInfo

    Public Interface ISUB671ProcessedRecordsList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISUB671ProcessedRecords
        Function CreateNew() As ISUB671ProcessedRecords
        Function AddNew() As ISUB671ProcessedRecords
        Function Add(Item As ISUB671ProcessedRecords) As Integer
        Sub Remove(Item As ISUB671ProcessedRecords)
        Sub Fill(ReportingJobId As Long, RecordNumber As Long)

    End Interface

    Public Interface ISUB671ProcessedRecords
        Inherits IBusinessObject

        Property ReportingJobId() As Long
        Property RecordNumber() As Long
        Property Subsystem() As String
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property OrderNumber() As String
        Property OrderLineNumber() As Decimal
        Property ShipMasterCustomerId() As String
        Property ShipSubCustomerId() As Integer
        Property ShipAddressId() As Long
        Property ParentProduct() As String
        Property ProductCode() As String
        ''' <summary>
        ''' Rate structure, rate code, fulfilment status, ship via and zone each come as an ICode
        ''' property paired with a String property, and all of them are read-write.
        ''' </summary>
        Property RateStructure() As ICode
        Property RateStructureString() As String
        Property RateCode() As ICode
        Property RateCodeString() As String
        Property OrderQuantity() As Long
        Property FulfillStatusCode() As ICode
        Property FulfillStatusCodeString() As String
        Property StartIssue() As Long
        Property EndIssue() As Long
        Property ShipViaCode() As ICode
        Property ShipViaCodeString() As String
        Property IssueSeq() As Long
        Property SupplementSeq() As Long
        Property IssueDate() As Date
        Property IssueDescription() As String
        Property GraceUnits() As Long
        Property OrderStartDate() As Date
        Property OrderEndDate() As Date
        Property ConsolidationId() As String
        Property ZoneId() As ICode
        Property ZoneIdString() As String
        ''' <summary>
        ''' As in the SUB670 record, the only audit members are AddedBy, AddedOn and ConcurrencyId,
        ''' all read-only, with no ChangedBy or ChangedOn.
        ''' </summary>
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property StartSupplement() As Long
        Property EndSupplement() As Long
        Property LastGraceIssue() As Long
        Property LastGraceSupplement() As Long

    End Interface

    ''' <summary>
    ''' Like its SUB670 counterpart, this list supports indexing, creation, add and remove but
    ''' declares no Fill.
    ''' </summary>
    Public Interface ISUB671SkippedRecordsList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISUB671SkippedRecords
        Function CreateNew() As ISUB671SkippedRecords
        Function AddNew() As ISUB671SkippedRecords
        Function Add(Item As ISUB671SkippedRecords) As Integer
        Sub Remove(Item As ISUB671SkippedRecords)

    End Interface

End Namespace
