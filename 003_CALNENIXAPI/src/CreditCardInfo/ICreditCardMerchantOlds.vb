' Holds ICreditCardMerchantOld items with index access and create, add and remove members. Unlike
' the sibling collections here, it declares no Fill of its own.
Namespace CreditCardInfo
Public Interface ICreditCardMerchantOlds
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ICreditCardMerchantOld
    Function CreateNew() As ICreditCardMerchantOld
    Function AddNew() As ICreditCardMerchantOld
    Function Add(ByVal Item As ICreditCardMerchantOld) As Integer
    Sub Remove(ByVal Item As ICreditCardMerchantOld)
End Interface
 
End Namespace
