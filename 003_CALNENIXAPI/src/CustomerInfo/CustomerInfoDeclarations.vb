' Declares two interfaces, neither adding members to IBusinessObjectCollection.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface IUnSubscribedOptionsList
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IOrdersPerAddressID
        Inherits IBusinessObjectCollection
    End Interface

End Namespace
