' Reference-transaction request: adds a profile ID and a reference type to Request's shared
' fields, with a fixed, read-only type tag.
Namespace Server.UniversalPaymentHandler.Messages

<Serializable()>
Public Class ReferenceTransactionRequest
    Inherits Request


    Public ReadOnly Property TransactionType() As String
        Get
            Return "REFERENCE-TRANSACTION"
        End Get
    End Property

    Public Property ProfileID() As String
    Public Property ReferenceTransactionType() As String

End Class
End Namespace
