' Holds ICreditCardReqAnswer items with index access and create, add and remove members. Fill
' takes a Long request-answer id, the type of CreditCardReqAnswerId on each item.
Namespace CreditCardInfo
Public Interface ICreditCardReqAnswers
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ICreditCardReqAnswer
    Function CreateNew() As ICreditCardReqAnswer
    Function AddNew() As ICreditCardReqAnswer
    Function Add(ByVal Item As ICreditCardReqAnswer) As Integer
    Sub Remove(ByVal Item As ICreditCardReqAnswer)
    Sub Fill(ByVal CreditCardReqAnswerId As Long)
End Interface
 
End Namespace
