' Declares an accounts-receivable batch and its typed collection. The batch holds organization
' keys, type and status codes, dates and point-of-sale fields. It exposes read-only totals, state
' checks and navigation to its details, orders, order lines, transactions, receipts and
' asynchronous order records. Editing runs through methods that open, close, make available, mark
' for posting and post a batch, each returning a Boolean. The collection adds batch-level
' operations such as finding the current open batch and closing or posting groups of batches.
Imports CALNENIX.API.Core

Namespace AccountingInfo
Public Interface IARBatches
    Inherits IBusinessObjectCollection


    Default ReadOnly Property Item(nIndex As Integer) As IARBatch
    Function CreateNew() As IARBatch
    Function AddNew() As IARBatch
    Function Add(Item As IARBatch) As Integer
    Sub Remove(Item As IARBatch)
    ''' <summary>
    ''' Fill's three parameters match the OrganizationId, OrganizationUnitId and Batch properties of
    ''' IARBatch, in that order.
    ''' </summary>
    Sub Fill(OrganizationId As String,
             OrganizationUnitId As String,
             Batch As String)
    Function CurrentOpenBatch() As IARBatch
    Function CloseDirectBatches() As Boolean ' find and close all open direct posting batches
    ''' <summary>
    ''' This overload differs from the one above only by its BatchDate argument; both return a
    ''' Boolean that callers should check.
    ''' </summary>
    Function CloseDirectBatches(BatchDate As Date) As Boolean ' find and close all open direct posting batches
    Function PostAllCompletedDeferredBatches() As Boolean ' find and post all open and closed deferred posting batches
    ''' <summary>
    ''' Overloads hides by signature, so any inherited CanDelete with a different parameter list
    ''' stays callable next to this IARBatch-typed one.
    ''' </summary>
    Overloads Function CanDelete(Item As IARBatch) As Boolean

End Interface


Public Interface IARBatch
    Inherits IBusinessObject


    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property Batch As String
    Property BatchTypeCode As ICode
    Property BatchTypeCodeString As String
    Property BatchStatusCode As ICode
    Property BatchStatusCodeString As String
    Property BatchDate As Date
    Property PostDate As Date
    Property CCSettledFlag As Boolean
    Property Comments As String
    Property PosFlag As Boolean
    Property PosState As String
    Property PosPostalCode As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    ''' <summary>
    ''' Details is read-only, and each IARBatchDetail in it points back to this batch through its
    ''' BatchInfo property.
    ''' </summary>
    ReadOnly Property Details As IARBatchDetails
    ReadOnly Property LockBoxHoldingMasters As LockBoxInfo.ILockBoxHoldingMasters
    Property EditingOperator As ICode
    Property EditingOperatorString As String
    Property EditingUserGroup As ICode
    Property EditingUserGroupString As String
    Property PosWarehouseID As ICode
    Property PosWarehouseIDString As String
    Property PosCountryCode As ICode
    Property PosCountryCodeString As String
    ''' <summary>
    ''' BatchType and BatchStatus are read-only enumeration forms that sit beside the writable
    ''' BatchTypeCode and BatchStatusCode.
    ''' </summary>
    ReadOnly Property BatchType As CALNENIX.Enumerations.AccountingInfo.BatchType
    ReadOnly Property BatchStatus As CALNENIX.Enumerations.AccountingInfo.BatchStatus
    ''' <summary>
    ''' The totals and the Is and Does checks that follow have no setters, so callers can read them
    ''' but cannot force their values.
    ''' </summary>
    ReadOnly Property TotalControlCount As Long
    ReadOnly Property TotalCalculatedCount As Long
    ReadOnly Property TotalBaseControlAmount As Decimal
    ReadOnly Property TotalBaseCalculatedAmount As Decimal
    ReadOnly Property TotalActualControlAmount As Decimal
    ReadOnly Property TotalActualCalculatedAmount As Decimal
    ReadOnly Property TotalBaseDeferredAmount As Decimal
    ReadOnly Property TotalActualDeferredAmount As Decimal
    ReadOnly Property TotalDifferenceCount As Long
    ReadOnly Property TotalBaseDifferenceAmount As Decimal
    ReadOnly Property IsBatchPosted As Boolean
    ReadOnly Property IsBatchClosed As Boolean
    ReadOnly Property IsDirectPostingBatch As Boolean
    ReadOnly Property IsDeferredPostingBatch As Boolean
    ReadOnly Property TotalActualAmountDifference As Decimal
    ReadOnly Property BatchOrders As OrderInfo.IOrderMasters
    ReadOnly Property BatchOrderLines As OrderInfo.IOrderDetails
    ReadOnly Property BatchTransactions As IARTransactions
    ReadOnly Property BatchReceipts As IARReceipts
    ReadOnly Property BatchReceiptsWithPayorInfo As IARBatchReceiptViewList
    ReadOnly Property BatchTransactionWithBillShipInfo As IARTransactionBillShipInfoViewList
    ReadOnly Property BatchOrderLinesWithBillShipInfo As OrderInfo.IOrderDetailInfoViewList

    ReadOnly Property TotalDepositAmount As Decimal
    ReadOnly Property TotalPendingReceipts As Long
    ReadOnly Property DoesBatchBalance As Boolean
    ' The following properties are related to speed donation entry
    ' The list of SpeedDonationEntries created for the current batch
    Property SpeedDonationEntryMasters As Core.ISpeedDonationEntryMasters
    ReadOnly Property OrderMasterAsyncs As OrderInfo.IOrderMasterAsyncs
    ReadOnly Property OrderMasterAsyncDetailsViewList As OrderInfo.IOrderMasterAsyncDetailsViewList
    ReadOnly Property TotalUnprocessedAsyncReceipts As Long

    ReadOnly Property IsBatchOpenedInCurrentInstanceForUser As Boolean
    ''' <summary>
    ''' HasPermissionToOpenAndCloseBatch and HasPermissionToPostBatch are properties, but
    ''' HasPermissionToMakeBatchAvailable further down is a Function, so callers invoke that one
    ''' with parentheses.
    ''' </summary>
    ReadOnly Property HasPermissionToOpenAndCloseBatch As Boolean

    Property CurrentEditingOperator As ICode
    Property CurrentEditingOperatorString As String
    Property PosCounty As String
    Property PosCity As String

    ReadOnly Property ReceiptTypeCodeList As ICodeList

    ''' <summary>
    ''' Hashtable is non-generic, so its keys and values come back as Object and callers must cast
    ''' them.
    ''' </summary>
    ReadOnly Property ReceiptTypeGLCashAccountTable As Hashtable

    ReadOnly Property HasPermissionToPostBatch As Boolean

    ''' <summary>
    ''' Each of these editing methods returns a Boolean outcome, and callers should test it rather
    ''' than assume the batch changed state.
    ''' </summary>
    Overloads Function OpenBatchForEdit() As Boolean
    Overloads Function CloseBatchForEdit() As Boolean
    Overloads Function MakeBatchAvailable() As Boolean

    Overloads Function MarkDeferredBatchForPosting() As Boolean
    Overloads Function UnmarkDeferredBatchForPosting() As Boolean
    Overloads Sub CreateDefaultBatchDetailRecords()
    Overloads Function PostBatch() As Boolean

    ''' <summary>
    ''' The privilege is passed as a plain String, so the value must match what the implementing
    ''' class checks for.
    ''' </summary>
    Overloads Function CanAccessCurrentBatch(Privilege As String) As Boolean

    ''' <summary>
    ''' The batch to close arrives as an argument, separate from this object's own Batch property.
    ''' </summary>
    Overloads Function CloseASpecificBatch(Batch As String) As Boolean

    ' The following function is for handling Rapid Donation Entry.
    Overloads Function CreateRapidDonationReceipt() As Core.ISpeedDonationEntryMasters


    Function HasPermissionToMakeBatchAvailable() As Boolean

End Interface
End Namespace
