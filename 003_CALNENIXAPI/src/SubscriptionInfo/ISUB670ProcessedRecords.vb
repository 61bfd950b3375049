' Declares processed SUB670 records and their list, plus a list type for skipped SUB670 records. A
' processed record is keyed by ReportingJobId and RecordNumber, both Long and both taken by Fill.
' It carries order line fields: organization, order number and line, ship-to customer and address,
' parent and product codes, rate, quantity, fulfilment status, issue and supplement ranges, grace
' values, order dates, consolidation and zone, along with a MergeId.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.OrderInfo

Namespace SubscriptionInfo

    Public Interface ISUB670ProcessedRecordsList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISUB670ProcessedRecords
        Function CreateNew() As ISUB670ProcessedRecords
        Function AddNew() As ISUB670ProcessedRecords
        Function Add(Item As ISUB670ProcessedRecords) As Integer
        Sub Remove(Item As ISUB670ProcessedRecords)
        Sub Fill(ReportingJobId As Long, RecordNumber As Long)

    End Interface

    Public Interface ISUB670ProcessedRecords
        Inherits IBusinessObject

        Property ReportingJobId() As Long
        Property RecordNumber() As Long
        Property MergeId() As String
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
        ''' Rate structure, rate code, fulfilment status, ship via and zone each appear as an ICode
        ''' property paired with a String property, and both members of each pair are read-write.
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
        ''' <summary>
        ''' The only audit members are AddedBy, AddedOn and ConcurrencyId, all read-only; there is
        ''' no ChangedBy or ChangedOn.
        ''' </summary>
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property ZoneId() As ICode
        Property ZoneIdString() As String
        Property StartSupplement() As Long
        Property EndSupplement() As Long
        Property LastGraceIssue() As Long
        Property LastGraceSupplement() As Long

    End Interface

    ''' <summary>
    ''' The skipped list supports indexing, creation, add and remove but declares no Fill, unlike
    ''' the processed list above.
    ''' </summary>
    Public Interface ISUB670SkippedRecordsList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISUB670SkippedRecords
        Function CreateNew() As ISUB670SkippedRecords
        Function AddNew() As ISUB670SkippedRecords
        Function Add(Item As ISUB670SkippedRecords) As Integer
        Sub Remove(Item As ISUB670SkippedRecords)

    End Interface

End Namespace
