' Typed collection of ICustomerCreditCard with indexed access, creation, add and remove, and a
' Fill keyed by the Long CustomerCreditCardId.
Namespace CustomerInfo

    Public Interface ICustomerCreditCards
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCreditCard

        Function CreateNew() As ICustomerCreditCard
        Overloads Function AddNew() As ICustomerCreditCard

        Overloads Function Add(ByVal Item As ICustomerCreditCard) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerCreditCard)

        Overloads Sub Fill(ByVal CustomerCreditCardId As Long)

    End Interface

End Namespace
