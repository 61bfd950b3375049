' Holds ICreditCardLevel2Info items, indexed through the default Item property. Fill takes a
' receipt number and a request-answer id together, matching two fields on each item.
Namespace CreditCardInfo
Public Interface ICreditCardLevel2InfoList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ICreditCardLevel2Info
    Function CreateNew() As ICreditCardLevel2Info
    Function AddNew() As ICreditCardLevel2Info
    Function Add(ByVal Item As ICreditCardLevel2Info) As Integer
    Sub Remove(ByVal Item As ICreditCardLevel2Info)
    Sub Fill(ByVal ReceiptNumber As Long, ByVal CreditCardReqAnswerId As Long)
End Interface
 
End Namespace
