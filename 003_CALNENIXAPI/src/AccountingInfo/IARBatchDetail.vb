' Declares the per-receipt-type lines of an accounts-receivable batch and their typed collection.
' Each detail records control, calculated and deferred counts and amounts in base and actual
' currency, along with exchange-rate data and difference figures. It links to its receipts,
' receipt type, cash account and parent batch. Fill selects details by organization, unit, batch,
' receipt type and currency.
Imports CALNENIX.API.Core

Namespace AccountingInfo
Public Interface IARBatchDetails
    Inherits IBusinessObjectCollection


    Default ReadOnly Property Item(nIndex As Integer) As IARBatchDetail
    Function CreateNew() As IARBatchDetail
    Function AddNew() As IARBatchDetail
    Function Add(Item As IARBatchDetail) As Integer
    Sub Remove(Item As IARBatchDetail)
    ''' <summary>
    ''' ReceiptTypeCode and CurrencyCode are passed here as Strings, while the item exposes them as
    ''' ICode properties with separate String counterparts.
    ''' </summary>
    Overloads Sub Fill(OrganizationId As String,
                       OrganizationUnitId As String,
                       Batch As String,
                       ReceiptTypeCode As String,
                       CurrencyCode As String)

End Interface



Public Interface IARBatchDetail
    Inherits IBusinessObject


    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property Batch As String
    Property ReceiptTypeCode As ICode
    Property ReceiptTypeCodeString As String
    Property DebitAccount As String
    ''' <summary>
    ''' The control, calculated and deferred figures are all writable, while the difference figures
    ''' further down are read-only.
    ''' </summary>
    Property ControlCount As Long
    Property BaseControlAmount As Decimal
    Property ActualControlAmount As Decimal
    Property CalculatedCount As Long
    Property BaseCalculatedAmount As Decimal
    Property ActualCalculatedAmount As Decimal
    Property BaseDeferredAmount As Decimal
    Property ActualDeferredAmount As Decimal
    ''' <summary>
    ''' The exchange rate and its date are stored on each detail line, and both have setters.
    ''' </summary>
    Property Xrate As Decimal
    Property XrateDate As Date
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property Receipts As IARReceipts
    ReadOnly Property ActualDifferenceAmount As Decimal
    ReadOnly Property BaseDifferenceAmount As Decimal
    ReadOnly Property DifferenceCount As Long
    Property CurrencyCode As ICode
    Property CurrencyCodeString As String
    ''' <summary>
    ''' BatchInfo is the read-only link back to the owning IARBatch, the reverse of
    ''' IARBatch.Details.
    ''' </summary>
    ReadOnly Property BatchInfo As IARBatch
    Property BaseCurrencyAdjustmentAmount As Decimal
    ReadOnly Property ReceiptTypeCountDifference As Long
    ReadOnly Property ReceiptTypeBaseAmountDifference As Decimal
    ReadOnly Property ReceiptTypeActualAmountDifference As Decimal
    ReadOnly Property ReceiptTypeDepositAmount As Decimal
    ReadOnly Property IsBaseCurrency As Boolean
    ReadOnly Property IsDeferredPostingBatch As Boolean
    ReadOnly Property IsDirectPostingBatch As Boolean
    ReadOnly Property BatchReceipts As IARReceipts ' provides a list of the receipts assigned to the current batch detail object
    ReadOnly Property ReceiptTypeInfo As IARReceiptType
    ReadOnly Property GLCashAccountInfo As GeneralLedgerInfo.IGLCashAccount
    Property IsReceiptTypeAutoUpdated As Boolean
    Property PaymentHandler As ICode
    Property PaymentHandlerString As String

    Property MerchantId As String
    Property Vendor As String

    Property CurrencyCodeList As ICodeList 'A codelist of all CurrencyCodes
    ReadOnly Property ReceiptTypeCodeList As ICodeList

    ''' <summary>
    ''' CreateCurrencyCodeList is a Sub with no return value; because CurrencyCodeList also has a
    ''' setter, the list can come from this call or be assigned directly.
    ''' </summary>
    Overloads Sub CreateCurrencyCodeList()

End Interface
End Namespace
