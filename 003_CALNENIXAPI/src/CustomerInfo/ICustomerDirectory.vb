' A directory description attached to a customer key. The key and text can be set, while the audit
' and concurrency values are read-only.
Namespace CustomerInfo

Public Interface ICustomerDirectory
  Inherits CALNENIX.API.Core.IBusinessObject

  Property MasterCustomerId() As String
  Property SubCustomerId() As Int32
  Property DirectoryDescription() As String
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64

End Interface

End Namespace
