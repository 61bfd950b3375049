' Typed collection of ICustomerDuplicateMergeTable items, offering indexed access, creation, add
' and remove. Its Fill is keyed by one table name.
Namespace CustomerInfo

Public Interface ICustomerDuplicateMergeTables
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDuplicateMergeTable
  Function CreateNew() As ICustomerDuplicateMergeTable
  Function AddNew() As ICustomerDuplicateMergeTable
  Function Add(ByVal Item As ICustomerDuplicateMergeTable) As Int32
  Sub Remove(ByVal Item As ICustomerDuplicateMergeTable)
  Sub Fill(ByVal TableName As String)

End Interface

End Namespace
