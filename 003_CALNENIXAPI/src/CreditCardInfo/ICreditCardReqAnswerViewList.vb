' Holds ICreditCardReqAnswerView items and is returned by ICreditCardReqAnswer.CcpReqAnsViewList.
' Fill takes a Long id matching the Int64 CreditCardReqAnswerId on each view. Its create, add and
' remove members mirror those of the other collections.
Namespace CreditCardInfo
Public Interface ICreditCardReqAnswerViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ICreditCardReqAnswerView
    Function CreateNew() As ICreditCardReqAnswerView
    Function AddNew() As ICreditCardReqAnswerView
    Function Add(ByVal Item As ICreditCardReqAnswerView) As Integer
    Sub Remove(ByVal Item As ICreditCardReqAnswerView)
    Sub Fill(ByVal CreditCardReqAnswerId As Long)

End Interface
 
End Namespace
