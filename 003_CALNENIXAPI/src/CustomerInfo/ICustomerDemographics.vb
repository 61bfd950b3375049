' Typed collection of ICustomerDemographic items, offering indexed access, creation, add and
' remove. Its Fill takes a single CustomerDemographicId.
Namespace CustomerInfo

Public Interface ICustomerDemographics
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDemographic
  Function CreateNew() As ICustomerDemographic
  Function AddNew() As ICustomerDemographic
  Function Add(ByVal Item As ICustomerDemographic) As Int32
  Sub Remove(ByVal Item As ICustomerDemographic)
  Sub Fill(ByVal CustomerDemographicId As Int64)

End Interface

End Namespace
