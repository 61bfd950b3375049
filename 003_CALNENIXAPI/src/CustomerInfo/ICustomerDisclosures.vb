' Typed collection of ICustomerDisclosure items. Its Fill takes only the Int64
' CustomerDisclosureId, not a customer key.
Namespace CustomerInfo

Public Interface ICustomerDisclosures
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDisclosure
  Function CreateNew() As ICustomerDisclosure
  Function AddNew() As ICustomerDisclosure
  Function Add(ByVal Item As ICustomerDisclosure) As Int32
  Sub Remove(ByVal Item As ICustomerDisclosure)
  Sub Fill(ByVal CustomerDisclosureId As Int64)

End Interface

End Namespace
