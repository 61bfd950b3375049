Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo

Namespace OrderInfo
''' <summary>
''' General interface for the Order Advertising AR Detail View Business Object
''' </summary>
Public Interface IOrderAdvertisingARDetailView

    Inherits IBusinessObject


    ''' <summary>
    ''' Sub Table (sso.sso_ar_advertising_contract) internal identifier
    ''' </summary>
    ''' <remarks>private key</remarks>
    ReadOnly Property AdvertisingContractId As Long


    ''' <summary>
    ''' Order (sso.sso_order_header) tied to this line
    ''' </summary>
    ReadOnly Property OrderNumber As String


    ''' <summary>
    ''' Order Line (sso.sso_order_detail) tied to this line
    ''' </summary>
    ReadOnly Property OrderLineNumber As Decimal

    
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
    ''' Invoice fields for the order line. DueDate and InvoiceDate are separate DateTimes.
    ''' </summary>
    ReadOnly Property InvoiceNumber As String
    ReadOnly Property InvoiceDate As DateTime
    ReadOnly Property DueDate As DateTime
    ReadOnly Property PayPriority As Decimal
    ReadOnly Property LineStatusCode As ICode
    ''' <summary>
    ''' Enumeration of the current Line Status
    ''' </summary>
    ReadOnly Property LineStatusCodeString As String
    ReadOnly Property FulfillStatusCode As ICode
    ''' <summary>
    ''' Enumeration of the Detlail's Fulfillment Status
    ''' </summary>
    ReadOnly Property FulfillStatusCodeString As String
    ReadOnly Property OrderQuantity As Long
    ReadOnly Property Description As String
    ReadOnly Property CycleBeginDate As DateTime
    ReadOnly Property CycleEndDate As DateTime
    ReadOnly Property BaseUnitPrice As Decimal
    ''' <summary>
    ''' AgencyUnitDiscount and BaseUnitDiscount are kept as separate Decimal fields alongside
    ''' BaseCouponAmount and BaseAdjustment.
    ''' </summary>
    ReadOnly Property AgencyUnitDiscount As Decimal

    ReadOnly Property BaseUnitDiscount As Decimal
    ReadOnly Property BaseCouponAmount As Decimal
    ReadOnly Property BaseAdjustment As Decimal
    ReadOnly Property BaseTotalAmount As Decimal
    ''' <summary>
    ''' Two-part agency key: a String master id and an Integer sub id. AdvertisingAgencyCustomerInfo
    ''' below gives the agency as an ICustomer.
    ''' </summary>
    ReadOnly Property AdvertisingAgencyMasterCustomerId As String
    ReadOnly Property AdvertisingAgencySubCustomerId As Integer
    ReadOnly Property IssueDate As DateTime
    ReadOnly Property IssueDescription As String
    ReadOnly Property AdDate As DateTime
    ''' <summary>
    ''' TaxShipCancelFee is a String, not a Decimal like the other amounts.
    ''' </summary>
    ReadOnly Property TaxShipCancelFee As String
    ReadOnly Property BasePaidAmount As Decimal
    ReadOnly Property MasterProductFlag As Boolean
    ''' <summary>
    ''' Both balances are Strings, unlike BasePaidAmount and BaseTotalAmount, so parse them before
    ''' comparing or adding.
    ''' </summary>
    ReadOnly Property UninvoicedBaseBalance As String
    ReadOnly Property InvoicedBaseBalance As String


    ''' <summary>
    ''' An interface containing Information from the productinfo module
    ''' </summary>
    ReadOnly Property ProductInfo As IProduct

    ''' <summary>
    ''' The agency customer information
    ''' </summary>
    ReadOnly Property AdvertisingAgencyCustomerInfo As ICustomer
End Interface
End Namespace
