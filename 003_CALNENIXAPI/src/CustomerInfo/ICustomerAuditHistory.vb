' Records one audit entry for a customer with its date, a change code and subcode (each as ICode
' and String) and get-only audit stamps. ChangeText is typed Object, so callers must cast it.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAuditHistory
        Inherits IBusinessObject

        Property CustomerAuditHistoryId As Long
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property AuditDate As Date
        Property ChangeCode As ICode
        Property ChangeCodeString As String
        Property ChangeSubcode As ICode
        Property ChangeSubcodeString As String
        Property ChangeText As Object


        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

    End Interface

End Namespace
