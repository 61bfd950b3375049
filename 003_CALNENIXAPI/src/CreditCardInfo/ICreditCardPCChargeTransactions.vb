' Holds ICreditCardPCChargeTransaction items with index access and create, add and remove members.
' Fill takes a String id of the same type as PccTransactionId on each item and on
' ICreditCardReqAnswer.
Namespace CreditCardInfo
Public Interface ICreditCardPCChargeTransactions
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ICreditCardPCChargeTransaction
    Function CreateNew() As ICreditCardPCChargeTransaction
    Function AddNew() As ICreditCardPCChargeTransaction
    Function Add(ByVal Item As ICreditCardPCChargeTransaction) As Integer
    Sub Remove(ByVal Item As ICreditCardPCChargeTransaction)
    Sub Fill(ByVal PccTransactionId As String)
End Interface
 
End Namespace
