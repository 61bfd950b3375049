' Typed collection of ICustomerBalanceInfo items with Shadows members for typed access. Fill takes
' master and sub customer id plus organization and organization unit ids.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerBalanceInfoList
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerBalanceInfo
        Shadows Function CreateNew() As ICustomerBalanceInfo
        Shadows Function AddNew() As ICustomerBalanceInfo
        Shadows Function Add(Item As ICustomerBalanceInfo) As Integer
        Shadows Sub Remove(Item As ICustomerBalanceInfo)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
    End Interface

End Namespace
