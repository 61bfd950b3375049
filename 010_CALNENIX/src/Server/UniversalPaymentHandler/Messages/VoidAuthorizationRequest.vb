' Void-authorization request: adds an AuthReference string to Request's shared fields and reports
' a fixed, read-only type tag.
Namespace Server.UniversalPaymentHandler.Messages

<Serializable()>
Public Class VoidAuthorizationRequest
    Inherits Request
#Region "Properties"
    Public ReadOnly Property TransactionType() As String
        Get
            Return "VOID-PRE-SALE"
        End Get
    End Property

    Public Property AuthReference() As String
#End Region

End Class
End Namespace
