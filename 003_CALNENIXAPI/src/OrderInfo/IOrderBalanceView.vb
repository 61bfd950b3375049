Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.Core

Namespace OrderInfo
''' <summary>
''' General interface for the Order Balance View Business Object
''' </summary>
Public Interface IOrderBalanceView

    Inherits IBusinessObject

    ''' <summary>
    ''' Order (sso.sso_order_header) tied to this line
    ''' </summary>
    ReadOnly Property OrderNumber As String
    ''' <summary>
    ''' Order Line (sso.sso_order_detail) tied to this line
    ''' </summary>
    ReadOnly Property OrderLineNumber As Integer
    ''' <summary>
    ''' Production database internal identifier for the Produc
    ''' </summary>    
    ReadOnly Property ProductId() As Long
    ''' <summary>
    ''' Product Information from product_mgmt.pl_product_hierarchy - Organization identifier
    ''' </summary>
    ReadOnly Property OrganizationId As String
    ''' <summary>
    ''' Product Information from product_mgmt.pl_product_hierarchy - Organization unit identifier
    ''' </summary>
    ReadOnly Property OrganizationUnitId As String
    ''' <summary>
    ''' Product Information from product_mgmt.pl_product_hierarchy - Parent Product code
    ''' </summary>
    ReadOnly Property ParentProduct As String
    ''' <summary>
    ''' Product Information from product_mgmt.pl_product_hierarchy - sub product code
    ''' </summary>
    ReadOnly Property ProductCode As String

    ''' <summary>
    ''' A plain String with no ICode pair, unlike the status codes below.
    ''' </summary>
    ReadOnly Property Subsystem As String
    ''' <summary>
    ''' Invoice Number
    ''' </summary>
    ReadOnly Property InvoiceNumber As String
    ''' <summary>
    ''' Invoice Date
    ''' </summary>
    ReadOnly Property InvoiceDate As DateTime

    ''' <summary>
    ''' Due Date
    ''' </summary>
    ReadOnly Property DueDate As DateTime
    ''' <summary>
    ''' No of Days
    ''' </summary>
    ReadOnly Property NoOfDays As Integer
    ''' <summary>
    ''' Pay Priority
    ''' </summary>
    ReadOnly Property PayPriority As Decimal
    ''' <summary>
    ''' Enumeration of the current Line Status
    ''' </summary>
    ReadOnly Property LineStatusCode As ICode
    ''' <summary>
    ''' Enumeration of the current Line Status
    ''' </summary>
    ReadOnly Property LineStatusCodeString As String
    ''' <summary>
    ''' Enumeration of the Detlail's Fulfillment Status
    ''' </summary>
    ReadOnly Property FulfillStatusCode As ICode
    ''' <summary>
    ''' Enumeration of the Detlail's Fulfillment Status
    ''' </summary>
    ReadOnly Property FulfillStatusCodeString As String
    ''' <summary>
    ''' Order Quantity
    ''' </summary>
    ReadOnly Property OrderQuantity As Long
    ''' <summary>
    ''' Order Detail Description
    ''' </summary>
    ReadOnly Property Description As String
    ''' <summary>
    ''' Master Customer Identifier from the initial sso.sso_view_crm_customer_structure table.
    ''' </summary>
    ReadOnly Property BillMasterCustomerId As String
    ''' <summary>
    ''' Sub Customer Identifier from the initial sso.sso_view_crm_customer_structure table.
    ''' </summary>
    ReadOnly Property BillSubCustomerId As Integer
    ''' <summary>
    ''' Customer Bill to Name
    ''' </summary>
    ReadOnly Property BillSearchName As String
    ''' <summary>
    ''' Bill To LabelName
    ''' </summary>
    ReadOnly Property BillLabelName As String
    ''' <summary>
    ''' Master Customer Identifier from the initial sso.sso_view_crm_customer_structure table.
    ''' </summary>
    ReadOnly Property ShipMasterCustomerId As String
    ''' <summary>
    ''' Sub Customer Identifier from the initial sso.sso_view_crm_customer_structure table.
    ''' </summary>
    ReadOnly Property ShipSubCustomerId As Integer
    ''' <summary>
    ''' Customer Ship to Name
    ''' </summary>
    ReadOnly Property ShipSearchName As String
    ''' <summary>
    ''' Ship To LabelName
    ''' </summary>
    ReadOnly Property ShipLabelName As String

    ''' <summary>
    ''' ICode form; CurrencyCodeString follows. PricingCurrencyCode is a separate String, with
    ''' ExchangeRate and ExchangeRateDate alongside it.
    ''' </summary>
    ReadOnly Property CurrencyCode As ICode
    ''' <summary>
    ''' Currency Code
    ''' </summary>
    ReadOnly Property CurrencyCodeString As String


    ''' <summary>
    ''' Currency Code
    ''' </summary>
    ReadOnly Property PricingCurrencyCode As String

    ''' <summary>
    ''' Exchange Rate
    ''' </summary>
    ReadOnly Property ExchangeRate As Decimal

    ''' <summary>
    ''' Exchange Rate Date
    ''' </summary>
    ReadOnly Property ExchangeRateDate As DateTime

    ''' <summary>
    ''' Read-only, so whether payment is allowed cannot be set through this view. The same is true
    ''' of the auto pay method.
    ''' </summary>
    ReadOnly Property AllowPaymentFlag As Boolean
    ReadOnly Property AutoPayMethodCode As ICode
    ''' <summary>
    ''' Enumeration of the auto pay method
    ''' </summary>
    ReadOnly Property AutoPayMethodCodeString As String

    ''' <summary>
    ''' These contact fields have no Bill or Ship prefix, unlike the label and search names above.
    ''' </summary>
    ReadOnly Property Address1 As String
    ReadOnly Property Address2 As String
    ReadOnly Property FirstName As String
    ReadOnly Property LastName As String
    ReadOnly Property City As String
    ReadOnly Property State As String
    ReadOnly Property PostalCode As String
    ReadOnly Property PrimaryPhone As String
    ReadOnly Property PrimaryFax As String
    ReadOnly Property PrimaryEmailAddress As String

    ''' <summary>
    ''' Both base amounts are read-only, while ActualBalanceAmount and ActualDeferredAmount below
    ''' are settable.
    ''' </summary>
    ReadOnly Property BaseBalanceAmount As Decimal
    ReadOnly Property BaseDeferredAmount As Decimal

    ''' <summary>
    ''' Accounting transactions for the order, typed from AccountingInfo.
    ''' </summary>
    ReadOnly Property OrderTransactions As IARTransactions
    ReadOnly Property OrderDate As DateTime

    ''' <summary>
    ''' Settable, unlike the base amounts. BaseTotalAmount, TaxRatio and Writeoff further down are
    ''' settable too.
    ''' </summary>
    Property ActualBalanceAmount As Decimal
    Property ActualDeferredAmount As Decimal
    ''' <summary>
    ''' Line Type
    ''' </summary>
    ReadOnly Property LineTypeCode As ICode
    ''' <summary>
    ''' Line Type
    ''' </summary>
    ReadOnly Property LineTypeCodeString As String
    ''' <summary>
    ''' Invoice Posted or not to determine auto-renewal flag
    ''' </summary>
    ReadOnly Property InvoicePostedFlag As Boolean
    ''' <summary>
    ''' Total Amount
    ''' </summary>
    Property BaseTotalAmount As Decimal
    ''' <summary>
    ''' TaxRatio
    ''' </summary>
    Property TaxRatio As Decimal

    ''' <summary>
    ''' Writeoff Amount
    ''' </summary>
    Property Writeoff As Decimal

    ''' <summary>
    ''' Four credit card billing description Strings, all read-only.
    ''' </summary>
    ReadOnly Property CCBillingDescription As String
    ReadOnly Property CCPhoneBillingDescription As String
    ReadOnly Property CCURLBillingDescription As String
    ReadOnly Property CCCityBillingDescription As String

    ''' <summary>
    ''' Renewable Flag
    ''' </summary>
    ReadOnly Property RenewableFlag As Boolean


End Interface
End Namespace
