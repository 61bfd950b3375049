' One due date and Decimal percentage due on a product's payment schedule, plus read-only audit
' and concurrency values.
Imports CALNENIX.API.Core

Namespace ProductInfo
Public Interface IProductPaymentSchedule
    Inherits IBusinessObject
    Property ProductId As Long
    Property DueDate As Date
    Property PercentageDue As Decimal

    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long

End Interface
End Namespace
