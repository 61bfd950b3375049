' Records, for one table used in duplicate merging, which columns hold the master and sub customer
' key, each as an ICode and a String. It also holds a MergeFailActionCode plus the usual audit
' values.
Namespace CustomerInfo

Public Interface ICustomerDuplicateMergeColumn
  Inherits CALNENIX.API.Core.IBusinessObject

  Property TableName() As String
  Property MergeFailActionCode() As Core.ICode
  Property MergeFailActionCodeString() As String
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64
  Property MasterCustomerColumn() As Core.ICode
  Property MasterCustomerColumnString() As String
  Property SubCustomerColumn() As Core.ICode
  Property SubCustomerColumnString() As String

End Interface

End Namespace
