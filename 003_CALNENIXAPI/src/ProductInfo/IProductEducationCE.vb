' One credit line for a product: a CE credit type code as ICode and String and a Decimal credit
' amount, with audit values, a credit type validity check and the owning IProduct.
Imports CALNENIX.API.Core

Namespace ProductInfo
Public Interface IProductEducationCE
    Inherits IBusinessObject

    Property ProductId As Long
    Property CECreditTypeCode As Core.ICode
    Property CECreditTypeCodeString As String
    Property CECredits As Decimal
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property IsCreditTypeValid As Boolean
    ReadOnly Property Product As IProduct
End Interface
End Namespace
