' Typed collection contract for ICustomerSalesAssignment items, with a Default Integer indexer,
' creation, add and remove members, and a Fill keyed by a Long CustomerSalesAssignmentId.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerSalesAssignments
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerSalesAssignment
        Function CreateNew() As ICustomerSalesAssignment
        Function AddNew() As ICustomerSalesAssignment
        Function Add(ByVal Item As ICustomerSalesAssignment) As Integer
        Sub Remove(ByVal Item As ICustomerSalesAssignment)
        Overloads Sub Fill(ByVal CustomerSalesAssignmentId As Long)
    End Interface
End Namespace
