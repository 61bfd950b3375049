' Declares one interface that adds no members to IBusinessObject.
Imports CALNENIX.API.Core

Namespace CreditCardInfo

    Public Interface ICreditCardMerchantOld
        Inherits IBusinessObject
    End Interface

End Namespace
