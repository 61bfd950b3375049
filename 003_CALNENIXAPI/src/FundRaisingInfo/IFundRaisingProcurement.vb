' Declares a procured item, keyed by a Long id within an organization and unit, with quantities,
' value, certificate and image settings. It owns contact, per-location detail and credit
' collections, and it links to event task, detail and master records by id with read-only info
' objects beside them. CreateReceipt, CreateAdjustment and CreateTransfer take at most one Boolean
' argument and return only a Boolean. The matching location, date, quantity and reason values
' appear only as properties here.
Imports System
Imports System.Collections

Namespace FundRaisingInfo
Public Interface IFundRaisingProcurement
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FundRaisingProcurementId() As Long
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property ProcurementName() As String
    Property Description() As String
    Property Restriction() As String
    Property FairMarketValue() As Decimal
    ''' <summary>
    ''' ProcuredQuantity, AvailableQuantity and PromisedQuantity are Long, while the transaction and
    ''' receipt quantities further down are Decimal.
    ''' </summary>
    Property ProcuredQuantity() As Long
    Property AvailableQuantity() As Long
    Property CertificateFlag() As Boolean
    Property CreateCertificateFlag() As Boolean
    Property CertificateExpirationDate() As Date
    Property ImageUrl() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property Contacts() As IFundRaisingProcurementContacts
    ReadOnly Property Details() As IFundRaisingProcurementDetails
    Property IsFileUploadRequired() As Boolean
    Property FilePath() As String
    Property PromisedQuantity() As Long
    Property IsImageFileDeleteRequired() As Boolean
    Property ImageNameToDelete() As String
    Property FundRaisingEventTaskId() As Long
    ReadOnly Property EventTaskInfo() As IFundRaisingEventTask
    ReadOnly Property IsReceivedFromDonor() As Boolean
    Property TangibleFlag() As Boolean
    ReadOnly Property EventDetailInfo() As IFundRaisingEventDetail
    Property FundRaisingEventDetailId() As Long
    ReadOnly Property IsQuantityAvailable() As Boolean
    ''' <summary>
    ''' Each location is a Long id with a read-only name beside it. The source and destination pair
    ''' sits with transfers, and AdjustmentLocation sits with adjustments.
    ''' </summary>
    Property ReceiptLocation() As Long
    ReadOnly Property ReceiptLocationName() As String
    Property SourceTransferLocation() As Long
    Property DestinationTransferLocation() As Long
    ReadOnly Property DestinationTransferLocationName() As String
    ReadOnly Property SourceTransferLocationName() As String
    Property AdjustmentLocation() As Long
    ReadOnly Property AdjustmentLocationName() As String
    Property TransactionDate() As Date
    Property TransactionQuantity() As Decimal
    Property ReceiptQuantity() As Decimal
    Property AdjustmentReasonCodeValue() As String
    Property AdjustmentComment() As String
    Property AutoCreateReceipt() As Boolean
    ''' <summary>
    ''' TotalValue is a Double while the other money values here are Decimal. The allocated and
    ''' available credit totals are read-only and sit beside RefreshAllocatedCredit.
    ''' </summary>
    ReadOnly Property TotalValue() As Double
    ReadOnly Property AllocatedCreditPercent() As Decimal
    ReadOnly Property AvailableCreditPercent() As Decimal
    ReadOnly Property AllocatedCreditAmount() As Decimal
    ReadOnly Property AvailableCreditAmount() As Decimal
    Property ApprovedFlag() As Boolean
    Property ActiveFlag() As Boolean
    Property PrimarySearchGroup() As String
    ReadOnly Property ProcurementCredits() As IFundRaisingProcurementCredits
    Property FundRaisingEventMasterId() As Long
    ReadOnly Property EventMasterInfo() As IFundRaisingEventMaster
    Property ProcurementStatusCode() As CALNENIX.API.Core.ICode
    Property ProcurementStatusCodeString() As String
    Property PromisedDate() As Date
    Property ProcurementTypeCode() As CALNENIX.API.Core.ICode
    Property ProcurementTypeCodeString() As String

    ''' <summary>
    ''' GetProcurementLocations returns an untyped ArrayList, so callers must cast its elements
    ''' themselves.
    ''' </summary>
    Function GetProcurementLocations() As System.Collections.ArrayList
    Function CreateReceipt(ByVal IsReceiptAfterTransfer As Boolean) As Boolean
    Function CreateAdjustment() As Boolean
    Function CreateTransfer() As Boolean
    ''' <summary>
    ''' CopyProcurement takes the Long id of another procurement as its source and reports the
    ''' outcome only as a Boolean.
    ''' </summary>
    Function CopyProcurement(ByVal SourceProcurementId As Long) As Boolean
    Sub RefreshAllocatedCredit()


End Interface
End Namespace
