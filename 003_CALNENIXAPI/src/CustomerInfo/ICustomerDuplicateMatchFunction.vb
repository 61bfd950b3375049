' A duplicate-matching rule named by a String MatchFunction and tied to an application code, with
' an active flag. The groups found under it and its detail rows are exposed as read-only
' collections.
Namespace CustomerInfo

Public Interface ICustomerDuplicateMatchFunction
  Inherits CALNENIX.API.Core.IBusinessObject

  Property ActiveFlag() As Boolean
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64
  ReadOnly Property CustomerGroups() As ICustomerDuplicateCustomerGroups
  ReadOnly Property Details() As ICustomerDuplicateMatchFunctionDetails
  Property MatchFunction() As String
  Property Application() As Core.ICode
  Property ApplicationString() As String

End Interface

End Namespace
