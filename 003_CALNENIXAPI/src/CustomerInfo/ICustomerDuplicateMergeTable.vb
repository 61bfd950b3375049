' A table taking part in duplicate merging. It has an Int32 MergeOrder, an active flag, and its
' key-column mappings in the read-only Columns collection.
Namespace CustomerInfo

Public Interface ICustomerDuplicateMergeTable
  Inherits CALNENIX.API.Core.IBusinessObject

  Property TableName() As String
  Property MergeOrder() As Int32
  Property ActiveFlag() As Boolean
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64
  ReadOnly Property Columns() As ICustomerDuplicateMergeColumns

End Interface

End Namespace
