' One member of a duplicate group, identified by the group id and a customer key. It has only
' added-by audit values plus the linked ICustomer record.
Namespace CustomerInfo

Public Interface ICustomerDuplicateCustomerGroupDetail
  Inherits CALNENIX.API.Core.IBusinessObject

  Property DuplicateCustomerGroupId() As Int64
  Property MasterCustomerId() As String
  Property SubCustomerId() As Int32
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property CustomerRecord() As ICustomer

End Interface

End Namespace
