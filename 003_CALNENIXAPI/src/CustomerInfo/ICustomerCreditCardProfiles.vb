' Typed collection of ICustomerCreditCardProfile, the type that
' ICustomerCreditCard.CustomerCreditCardProfiles returns. Its Fill is keyed by the Long profile
' id.
Namespace CustomerInfo

    Public Interface ICustomerCreditCardProfiles
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCreditCardProfile

        Function CreateNew() As ICustomerCreditCardProfile
        Overloads Function AddNew() As ICustomerCreditCardProfile

        Overloads Function Add(ByVal Item As ICustomerCreditCardProfile) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerCreditCardProfile)

        Overloads Sub Fill(ByVal CustomerCreditCardProfileId As Long)

    End Interface

End Namespace
