' Typed collection of ICustomerFacility items, offering indexed access, creation, add and remove.
' Its Fill is keyed by the facility's master and sub customer.
Namespace CustomerInfo

Public Interface ICustomerFacilities
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerFacility
  Function CreateNew() As ICustomerFacility
  Function AddNew() As ICustomerFacility
  Function Add(ByVal Item As ICustomerFacility) As Int32
  Sub Remove(ByVal Item As ICustomerFacility)
  Sub Fill(ByVal FacilityMasterCustomer As String, ByVal FacilitySubCustomer As Int32)

End Interface

End Namespace
