' Typed collection of ICustomerDuplicateCustomerGroupDetail items, which
' ICustomerDuplicateCustomerGroup.Details returns. Fill takes the group id and a customer key, the
' same three values each detail row exposes.
Namespace CustomerInfo

Public Interface ICustomerDuplicateCustomerGroupDetails
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDuplicateCustomerGroupDetail
  Function CreateNew() As ICustomerDuplicateCustomerGroupDetail
  Function AddNew() As ICustomerDuplicateCustomerGroupDetail
  Function Add(ByVal Item As ICustomerDuplicateCustomerGroupDetail) As Int32
  Sub Remove(ByVal Item As ICustomerDuplicateCustomerGroupDetail)
  Sub Fill( _
    ByVal DuplicateCustomerGroupId As Int64, _
    ByVal MasterCustomerId As String, _
    ByVal SubCustomerId As Int32)

End Interface

End Namespace
