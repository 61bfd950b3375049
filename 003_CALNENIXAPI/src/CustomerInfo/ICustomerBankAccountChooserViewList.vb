' Typed collection of ICustomerBankAccountChooserView rows with Shadows members for typed access.
' Fill takes a single EFT info id.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerBankAccountChooserViewList
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerBankAccountChooserView
        Shadows Function CreateNew() As ICustomerBankAccountChooserView
        Shadows Function AddNew() As ICustomerBankAccountChooserView
        Shadows Function Add(ByVal Item As ICustomerBankAccountChooserView) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerBankAccountChooserView)
        Sub Fill(ByVal CustomerEftInfoId As Long)

    End Interface

End Namespace
