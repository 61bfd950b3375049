' Typed collection of ICustomerCE items with Shadows members for typed access. Fill is declared
' Overloads and takes master and sub customer id, program, related event and organization id.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerCEs
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCE
        Shadows Function CreateNew() As ICustomerCE
        Shadows Function AddNew() As ICustomerCE
        Shadows Function Add(Item As ICustomerCE) As Integer
        Shadows Sub Remove(Item As ICustomerCE)

        Overloads Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CEProgram As String, ByVal RelatedEvent As String, ByVal OrganizationId As String)


    End Interface

End Namespace
