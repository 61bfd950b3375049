' Typed collection of ICustomerAlert items with Shadows members for typed access. Fill takes the
' customer's master and sub id together with organization and organization unit ids.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerAlerts
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAlert
        Shadows Function CreateNew() As ICustomerAlert
        Shadows Function AddNew() As ICustomerAlert
        Shadows Function Add(Item As ICustomerAlert) As Integer
        Shadows Sub Remove(Item As ICustomerAlert)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
    End Interface

End Namespace
