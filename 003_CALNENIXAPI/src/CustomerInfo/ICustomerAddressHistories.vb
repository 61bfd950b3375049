' Typed collection of ICustomerAddressHistory entries, whose Shadows members retype the base
' collection's access methods. Fill takes a single history id rather than a customer key.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAddressHistories
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAddressHistory
        Shadows Function CreateNew() As ICustomerAddressHistory
        Shadows Function AddNew() As ICustomerAddressHistory
        Shadows Function Add(Item As ICustomerAddressHistory) As Integer
        Shadows Sub Remove(Item As ICustomerAddressHistory)
        Sub Fill(ByVal CustomerAddressHistoryId As Long)
    End Interface

End Namespace
