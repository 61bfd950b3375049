' Typed collection of ICustomerBasisHistory items with Shadows members for typed access. Fill
' takes master and sub customer id, basis category code, start date and organization id.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerBasisHistories
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerBasisHistory
        Shadows Function CreateNew() As ICustomerBasisHistory
        Shadows Function AddNew() As ICustomerBasisHistory
        Shadows Function Add(Item As ICustomerBasisHistory) As Integer
        Shadows Sub Remove(Item As ICustomerBasisHistory)
        Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal BasisCategoryCode As String, ByVal StartDate As Date, ByVal OrganizationId As String)
    End Interface

End Namespace
