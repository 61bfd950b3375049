' Typed collection of ICustomerAuditHistory entries whose Shadows members retype the base
' collection's access methods. Fill takes a single audit history id.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAuditHistories
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAuditHistory
        Shadows Function CreateNew() As ICustomerAuditHistory
        Shadows Function AddNew() As ICustomerAuditHistory
        Shadows Function Add(Item As ICustomerAuditHistory) As Integer
        Shadows Sub Remove(Item As ICustomerAuditHistory)
        Sub Fill(ByVal CustomerAuditHistoryId As Long)
    End Interface

End Namespace
