' Typed collection of ICustomerCreditInfo. Fill takes the master and sub customer ids plus the
' organization and organization unit, the four values each item exposes as its identity fields.
Namespace CustomerInfo

    Public Interface ICustomerCreditInfoList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCreditInfo

        Function CreateNew() As ICustomerCreditInfo
        Overloads Function AddNew() As ICustomerCreditInfo

        Overloads Function Add(ByVal Item As ICustomerCreditInfo) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerCreditInfo)

        Overloads Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)

    End Interface

End Namespace
