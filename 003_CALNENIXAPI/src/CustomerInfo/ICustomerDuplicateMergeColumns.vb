' Typed collection of ICustomerDuplicateMergeColumn items, which
' ICustomerDuplicateMergeTable.Columns returns. Fill takes the table name and both key column
' names as Strings, matching the String forms on each item.
Namespace CustomerInfo

Public Interface ICustomerDuplicateMergeColumns
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDuplicateMergeColumn
  Function CreateNew() As ICustomerDuplicateMergeColumn
  Function AddNew() As ICustomerDuplicateMergeColumn
  Function Add(ByVal Item As ICustomerDuplicateMergeColumn) As Int32
  Sub Remove(ByVal Item As ICustomerDuplicateMergeColumn)
  Sub Fill( _
    ByVal TableName As String, _
    ByVal MasterCustomerColumn As String, _
    ByVal SubCustomerColumn As String)

End Interface

End Namespace
