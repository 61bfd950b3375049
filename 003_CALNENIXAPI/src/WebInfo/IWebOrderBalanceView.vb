' View of an order line's balance for web payment. It holds order and invoice keys, dates, status
' codes, bill and ship customers, and currency and exchange data. Every member is a getter except
' the three balance amounts.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebOrderBalanceView
	Inherits IBusinessObject

#Region " Properties "
	ReadOnly Property OrderNumber() As String
	ReadOnly Property OrderLineNumber() As Decimal
	ReadOnly Property ProductId() As Long
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property ParentProduct() As String
    ReadOnly Property ProductCode() As String
	ReadOnly Property Subsystem() As String
	ReadOnly Property InvoiceNumber() As String
	ReadOnly Property InvoiceDate() As DateTime
	ReadOnly Property DueDate() As DateTime
	ReadOnly Property NoOfDays() As Integer
	ReadOnly Property PayPriority() As Decimal
	''' <summary>
	''' Line status, fulfill status and auto-pay method each come as an ICode with a String form.
	''' </summary>
	ReadOnly Property LineStatusCode() As ICode
	ReadOnly Property LineStatusCodeString() As String
	ReadOnly Property FulfillStatusCode() As ICode
	ReadOnly Property FulfillStatusCodeString() As String
	ReadOnly Property OrderQuantity() As Long
	ReadOnly Property Description() As String
	ReadOnly Property BillMasterCustomerId() As String
	ReadOnly Property BillSubCustomerId() As Integer
	ReadOnly Property ShipMasterCustomerId() As String
	ReadOnly Property ShipSubCustomerId() As Integer

    ''' <summary>
    ''' CurrencyCode is an ICode with a String form, while PricingCurrencyCode and OrderCurrency are
    ''' plain Strings.
    ''' </summary>
    ReadOnly Property CurrencyCode() As ICode
    ReadOnly Property CurrencyCodeString() As String
    ReadOnly Property PricingCurrencyCode() As String
	ReadOnly Property ExchangeRate() As Decimal
	ReadOnly Property ExchangeRateDate() As DateTime
	ReadOnly Property AllowPaymentFlag() As Boolean
	ReadOnly Property AutoPayMethodCode() As ICode
	ReadOnly Property AutoPayMethodCodeString() As String
    ''' <summary>
    ''' The balance amounts are settable Strings, unlike the Decimal amounts on the other views, so
    ''' arithmetic on them needs a parse first.
    ''' </summary>
    Property BaseBalanceAmount() As String
    Property BaseDeferredAmount() As String
    Property ActualBalanceAmount() As String
    ReadOnly Property OrderCurrency() As String
#End Region

End Interface

End Namespace
