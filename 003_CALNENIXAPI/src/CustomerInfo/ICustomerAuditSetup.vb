' Marks whether one column of one table is audited. AuditThisColumn is a String rather than a
' Boolean, so it carries a text value, not True/False.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAuditSetup
        Inherits IBusinessObject

        Property TableName As String
        Property ColumnName As String
        Property AuditThisColumn As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

    End Interface

End Namespace
