' A group of customer records matched as duplicates under one match function. It holds a customer
' count, the retained customer key, a merge-completed flag and date, and its member rows in
' Details. Actions on the group are Boolean-returning functions: choosing or resetting the
' retained record, marking the group merged, excluding one record as not a duplicate, and checking
' whether a customer is active.
Namespace CustomerInfo

Public Interface ICustomerDuplicateCustomerGroup
  Inherits CALNENIX.API.Core.IBusinessObject

  Property DuplicateCustomerGroupId() As Int64
  Property MatchFunction() As Core.ICode
  Property MatchFunctionString() As String
  Property CustomerCount() As Int32
  Property RetainedMasterCustomer() As String
  Property RetainedSubCustomer() As Int32
  Property MergeCompletedFlag() As Boolean
  Property MergeDate() As Date
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64
  ReadOnly Property Details() As ICustomerDuplicateCustomerGroupDetails
  Function RetainRecord( _
    ByVal MasterCustomerId As String, _
    ByVal SubCustomerId As Int32) As Boolean
  Function ResetRetainedRecord() As Boolean
  Function MarkAsMerged() As Boolean
  Function MarkRecordAsNotDuplicate( _
    ByVal MasterCustomerId As String, _
    ByVal SubCustomerId As Int32) As Boolean
  Function IsCustActive(ByVal MasterCustomerId As String, _
                        ByVal SubCustomerId As Int32) As Boolean
End Interface

End Namespace
