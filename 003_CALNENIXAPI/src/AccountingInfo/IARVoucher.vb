' Refund voucher contract that identifies the customer and address and records refund amounts in
' base and actual currency. It links to the receipt, order details, AR transactions and
' application events. Check fields sit beside card, settlement, pre-settle and point-of-sale
' fields. Two AuthorizeCreditCard overloads declare the card authorization call.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core
Imports CALNENIX.API.CreditCardInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrderInfo

Namespace AccountingInfo
    Public Interface IARVoucher
        Inherits IBusinessObject
        Property VoucherNumber() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property TransactionDate() As Date
        ''' <summary>
        ''' Coded values appear twice, as an ICode and as a String property, and the address type
        ''' below follows the same pattern.
        ''' </summary>
        Property VoucherStatusCode() As ICode
        Property VoucherStatusCodeString() As String
        Property RefundAmount() As Decimal
        Property Comments() As String
        Property PrintDate() As Date
        Property CreditCardFlag() As Boolean
        Property CCAuthorization() As String
        Property CheckNumber() As String
        Property CheckDate() As Date
        Property CustomerAddressId() As Long
        Property AddressTypeCode() As ICode
        Property AddressTypeCodeString() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property ApplicationEventDetails() As ApplicationInfo.IApplicationEventDetails
        ReadOnly Property Transactions() As IARTransactions
        Property APTransactionNumber() As Long
        Property ActualRefundAmount() As Decimal
        Property CurrencyCode() As String
        Property ExchangeRate() As Decimal
        Property ExchangeRateDate() As Date
        ''' <summary>
        ''' Several refund amounts sit together: RefundAmount, ActualRefundAmount with its
        ''' CurrencyCode and ExchangeRate, and a per-receipt actual amount. BalanceAvailableToRefund
        ''' is settable alongside them.
        ''' </summary>
        Property BalanceAvailableToRefund() As Decimal
        Property ActualRefundAmountPerReceipt() As Decimal
        ReadOnly Property CustomerAddressDetailInfo() As ICustomerAddressDetail
        ReadOnly Property CustomerInfo() As ICustomer
        Property OrderDetails() As IOrderDetails
        ReadOnly Property ReceiptInfo() As IARReceipt
        Property PreSettledFlag() As Boolean
        Property PayByCheck() As Boolean
        Property CheckPreCutFlag() As Boolean
        ReadOnly Property CreditCardReqAnswers() As ICreditCardReqAnswers
        ReadOnly Property CreditCardInfo() As ICCProcessingInterface.ICreditCard
        ReadOnly Property AllowForcedRefund() As Boolean
        Property CCSettlementNumber() As String
        Property IsReversalMode() As Boolean
        ReadOnly Property VoucherPresettledFlag() As Boolean
        Property PayPalFlag() As Boolean

        ''' <summary>
        ''' Point-of-sale values, all typed as String except POSIsKiosk.
        ''' </summary>
        Property POSTrackData() As String
        Property POSCapability() As String
        Property POSEntryMode() As String
        Property POSCardholderID() As String
        Property POSTerminalID() As String
        Property POSIsKiosk() As Boolean

        ''' <summary>
        ''' Takes the receipt number, the card, the pre-settled flag and an application name as
        ''' explicit arguments, and returns a Boolean.
        ''' </summary>
        Function AuthorizeCreditCard(ByVal ReceiptNumber As Long, ByVal CreditCardInfo As CALNENIX.API.Core.ICCProcessingInterface.ICreditCard, ByVal IsPreSettled As Boolean, ByVal Application As String) As Boolean
        ''' <summary>
        ''' This overload takes no arguments. The voucher exposes CreditCardInfo, PreSettledFlag and
        ''' ReceiptInfo, which mirror the other overload's inputs.
        ''' </summary>
        Function AuthorizeCreditCard() As Boolean
    End Interface
End Namespace
