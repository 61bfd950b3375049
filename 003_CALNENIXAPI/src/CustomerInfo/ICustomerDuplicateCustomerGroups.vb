' Typed collection of ICustomerDuplicateCustomerGroup items, which
' ICustomerDuplicateMatchFunction.CustomerGroups returns. Fill takes a single
' DuplicateCustomerGroupId.
Namespace CustomerInfo

Public Interface ICustomerDuplicateCustomerGroups
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDuplicateCustomerGroup
  Function CreateNew() As ICustomerDuplicateCustomerGroup
  Function AddNew() As ICustomerDuplicateCustomerGroup
  Function Add(ByVal Item As ICustomerDuplicateCustomerGroup) As Int32
  Sub Remove(ByVal Item As ICustomerDuplicateCustomerGroup)
  Sub Fill(ByVal DuplicateCustomerGroupId As Int64)

End Interface

End Namespace
