' Typed collection of ICustomerAuditSetup rows with Shadows members for typed access. Fill takes a
' table name and a column name.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAuditSetupList
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAuditSetup
        Shadows Function CreateNew() As ICustomerAuditSetup
        Shadows Function AddNew() As ICustomerAuditSetup
        Shadows Function Add(Item As ICustomerAuditSetup) As Integer
        Shadows Sub Remove(Item As ICustomerAuditSetup)
        Sub Fill(ByVal TableName As String, ByVal ColumnName As String)
    End Interface

End Namespace
