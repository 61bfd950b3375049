' Settlement request: adds an AuthReference string to Request's shared fields and reports a fixed,
' read-only type tag.
Namespace Server.UniversalPaymentHandler.Messages

<Serializable()>
Public Class SettlementRequest
    Inherits Request

    Public ReadOnly Property TransactionType() As String
        Get
            Return "SALE"
        End Get
    End Property

    Public Property AuthReference() As String

End Class
End Namespace
