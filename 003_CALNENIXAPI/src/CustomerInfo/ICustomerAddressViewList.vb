' Typed collection of ICustomerAddressView rows with Shadows members for typed access. Fill takes
' master and sub customer id, customer address id, address type code and priority sequence, which
' is one key more than ICustomerAddressDetails.Fill takes.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAddressViewList
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAddressView
        Shadows Function CreateNew() As ICustomerAddressView
        Shadows Function AddNew() As ICustomerAddressView
        Shadows Function Add(Item As ICustomerAddressView) As Integer
        Shadows Sub Remove(Item As ICustomerAddressView)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CustomerAddressId As Long, ByVal AddressTypeCode As String, ByVal PrioritySeq As Integer)
    End Interface

End Namespace
