' Contract for one rejected bank transfer payment on an order line, keyed by
' OrderDetailEftRejectedPymtId. It records the due date and amount, the payment schedule number
' and sequence, and a count of collection attempts. Details exposes the per-attempt records.
' DueAmount and ConcurrencyId are typed String here.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailEftRejectedPayment
        Inherits IBusinessObject

#Region "Properties"

        Property OrderDetailEftRejectedPymtId As Long
        Property OrderNumber As String
        Property OrderLineNumber As Integer
        Property DueDate As DateTime
        Property DueAmount As String
        Property CustomerEftInfoId As Long
        Property RejectedPymtCollectionAttempts As Integer
        Property OrderPaymentScheduleNumber As Long
        Property OrderPaymentScheduleSeq As Integer
        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        Overloads ReadOnly Property ConcurrencyId As String
        ReadOnly Property Details As IOrderDetailEftRejectedPaymentDetails

#End Region

    End Interface
End Namespace
