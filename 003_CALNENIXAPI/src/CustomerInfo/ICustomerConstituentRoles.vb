' Typed collection of ICustomerConstituentRole with indexed access, creation, add and remove, and
' a Fill keyed by the Long CustomerConstituentRoleId.
Namespace CustomerInfo

    Public Interface ICustomerConstituentRoles
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerConstituentRole

        Function CreateNew() As ICustomerConstituentRole
        Overloads Function AddNew() As ICustomerConstituentRole

        Overloads Function Add(ByVal Item As ICustomerConstituentRole) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerConstituentRole)

        Overloads Sub Fill(ByVal CustomerConstituentRoleId As Long)

    End Interface

End Namespace
