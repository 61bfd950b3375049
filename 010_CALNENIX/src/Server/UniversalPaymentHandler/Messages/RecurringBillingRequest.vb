' Recurring-billing request: inherits the shared customer, card and merchant fields from Request
' and adds schedule and profile settings.
Namespace Server.UniversalPaymentHandler.Messages

<Serializable()>
Public Class RecurringBillingRequest
    Inherits Request

    Public ReadOnly Property TransactionType() As String
        Get
            ' Fixed tag with no setter, so every instance reports the same value.
            Return "RECURRING-BILLING"
        End Get
    End Property

    Public Property Action() As String
    Public Property ProfileName() As String
    Public Property InstallmentBeginDate() As Date
    Public Property PayPeriod() As String
    Public Property Term() As Integer
    Public Property OptinalTransaction() As String
    Public Property OptinalTransactionAmount() As Decimal
    Public Property Comments() As String
    Public Property OriginalTransactionReference() As String

End Class
End Namespace
