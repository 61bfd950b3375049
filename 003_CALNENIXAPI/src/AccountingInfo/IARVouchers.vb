' Typed collection of IARVouchers items that adds refund builders. Each Create method returns an
' IARVouchers collection: for one receipt and order line, one receipt and several lines, a whole
' order, or a whole receipt. ReverseRefund acts on a single voucher number.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core
Imports CALNENIX.API.CreditCardInfo

Namespace AccountingInfo
    Public Interface IARVouchers
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IARVoucher
        Function CreateNew() As IARVoucher
        Function AddNew() As IARVoucher
        Function Add(ByVal Item As IARVoucher) As Integer
        Sub Remove(ByVal Item As IARVoucher)
        Overloads Sub Fill(ByVal VoucherNumber As Long)


        ''' <summary>
        ''' ReceiptNumber is typed as Integer here, while receipt numbers elsewhere in these
        ''' contracts are Long, so values above 2,147,483,647 cannot be passed. Both optional flags
        ''' default to False when omitted.
        ''' </summary>
        Function CreateRefundForSingleReceiptAndOrderLine(ByVal ReceiptNumber As Integer,
                                                          ByVal OrderNumber As String,
                                                          ByVal OrderLineNumber As Integer,
                                                          ByVal OrderLineAmountToRefund As Decimal,
                                                          Optional ByVal AddToCurrentCollection As Boolean = False,
                                                          Optional ByVal RefundEntireAvailableAmount As Boolean = False) As IARVouchers

        ''' <summary>
        ''' Line numbers, line amounts and available amounts arrive as three separate arrays, so the
        ''' signature does not force their lengths to match.
        ''' </summary>
        Function CreateRefundForSingleReceiptAndMultipleOrderLines(ByVal ReceiptNumber As Integer,
                                                                   ByVal OrderNumber As String,
                                                                   ByVal OrderLineNumbers As Integer(),
                                                                   ByVal OrderLineAmountToRefund As Decimal(),
                                                                   ByVal IsCheckRefund As Boolean,
                                                                   ByVal IsPreSettled As Boolean,
                                                                   ByVal CreditCardInfo As ICCProcessingInterface.ICreditCard,
                                                                   ByVal ReceiptRefundAmount As Decimal,
                                                                   ByVal ActualOrderLineAmountAvailables As Decimal()) As IARVouchers

        Function CreateRefundForEntireOrder(ByVal OrderNumber As String) As IARVouchers
        Function CreateRefundForEntireReceipt(ByVal ReceiptNumber As Integer) As IARVouchers

        ''' <summary>
        ''' Takes the same Long voucher number that Fill uses and returns a String.
        ''' </summary>
        Function ReverseRefund(ByVal VoucherNumber As Long) As String
    End Interface
End Namespace
