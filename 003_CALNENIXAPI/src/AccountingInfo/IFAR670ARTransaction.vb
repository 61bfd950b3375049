' Record shape for an AR transaction scoped to a reporting job. It carries invoice data, bill-to
' and ship-to customers, and receipt or voucher numbers. It also holds amounts in actual and base
' currency with exchange rate and rate date, and the posted flag with its GL transaction number.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFAR670ARTransaction
        Inherits IBusinessObject

        Property ARTransactionNumber() As Long

        Property OrderNumber() As String

        ''' <summary>
        ''' The order line number is Decimal here, as in IARTransactionTax, but Integer in
        ''' IARTransactionDetail.
        ''' </summary>
        Property OrderLineNumber() As Decimal

        Property ReportingJobId() As Long

        Property ProductId() As Long

        Property Subsystem() As String

        Property Batch() As String

        Property Application() As String

        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        Property InvoiceNumber() As String

        Property InvoiceDate() As Date

        Property BillMasterCustomerId() As String

        Property BillSubCustomerId() As Integer

        Property ShipMasterCustomerId() As String

        Property ShipSubCustomerId() As Integer

        Property ReceiptNumber() As Long

        Property VoucherNumber() As Long

        Property TransactionDate() As Date

        ''' <summary>
        ''' The transaction type appears both as an ICode and in its String form.
        ''' </summary>
        Property TransactionTypeCode() As ICode

        Property TransactionTypeCodeString() As String

        Property ActualCurrencyCode() As String

        Property ActualAmount() As Decimal

        Property BaseAmount() As Decimal

        Property ExchangeRate() As Decimal

        Property ExchangeRateDate() As Date

        Property Comments() As String

        ''' <summary>
        ''' PostedFlag and GLTransactionNumber are both settable, so the contract does not tie one
        ''' to the other.
        ''' </summary>
        Property PostedFlag() As Boolean

        Property GLTransactionNumber() As Long

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

    End Interface
End Namespace
