' Typed collection of ICustomerAddressDetail items, whose Shadows members replace the base
' collection's untyped ones. Fill takes master and sub customer id, customer address id and an
' address type code string.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAddressDetails
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAddressDetail
        Shadows Function CreateNew() As ICustomerAddressDetail
        Shadows Function AddNew() As ICustomerAddressDetail
        Shadows Function Add(Item As ICustomerAddressDetail) As Integer
        Shadows Sub Remove(Item As ICustomerAddressDetail)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CustomerAddressId As Long, ByVal AddressTypeCode As String)
    End Interface

End Namespace
