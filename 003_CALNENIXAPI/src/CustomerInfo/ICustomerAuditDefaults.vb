' Typed collection of ICustomerAuditDefault items with Shadows members for typed access. Fill
' takes master and sub customer id plus organization and organization unit ids.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAuditDefaults
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAuditDefault
        Shadows Function CreateNew() As ICustomerAuditDefault
        Shadows Function AddNew() As ICustomerAuditDefault
        Shadows Function Add(Item As ICustomerAuditDefault) As Integer
        Shadows Sub Remove(Item As ICustomerAuditDefault)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
    End Interface

End Namespace
