' Transaction row tagged with a ReportingJobId. It carries order and invoice identity, bill and
' ship customer pairs, receipt and voucher numbers, a transaction type, actual and base amounts
' with an exchange rate, a posted flag and a GL transaction number. ITmpFAR670ARTransactions loads
' these rows by transaction number, order number and line, and reporting job id. Detail rows share
' ARTransactionNumber and ReportingJobId with it.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface ITmpFAR670ARTransaction
	Inherits IBusinessObject

		Property ARTransactionNumber() As Int64
		Property OrderNumber() As String
		Property OrderLineNumber() As Decimal
		Property ProductId() As Int64
		Property Subsystem() As String
		Property Batch() As String
		Property Application() As String
		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property InvoiceNumber() As String
		Property InvoiceDate() As DateTime
		Property BillMasterCustomerId() As String
		Property BillSubCustomerId() As Int32
		Property ShipMasterCustomerId() As String
		Property ShipSubCustomerId() As Int32
		Property ReceiptNumber() As Int64
		Property VoucherNumber() As Int64
		Property TransactionDate() As DateTime
		Property TransactionTypeCode() As ICode
		Property TransactionTypeCodeString() As String
		''' <summary>
		''' ActualCurrencyCode is a plain string rather than an ICode. BaseAmount has no currency
		''' property of its own.
		''' </summary>
		Property ActualCurrencyCode() As String
		Property ActualAmount() As Decimal
		Property BaseAmount() As Decimal
		Property ExchangeRate() As Decimal
		Property ExchangeRateDate() As DateTime
		Property Comments() As String
		Property PostedFlag() As Boolean
		Property GLTransactionNumber() As Int64
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		Property ReportingJobId() As String


	End Interface 


End Namespace 
