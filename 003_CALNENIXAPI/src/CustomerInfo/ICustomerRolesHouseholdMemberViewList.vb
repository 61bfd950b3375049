' Typed collection contract for ICustomerRolesHouseholdMemberView rows, built on
' IBusinessObjectCollection. The rows themselves are read-only, yet the list still declares
' CreateNew, AddNew, Add and Remove. Fill is keyed by a Long CustomerConstituentRoleId.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Public Interface ICustomerRolesHouseholdMemberViewList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerRolesHouseholdMemberView
        Function CreateNew() As ICustomerRolesHouseholdMemberView
        Function AddNew() As ICustomerRolesHouseholdMemberView
        Function Add(ByVal Item As ICustomerRolesHouseholdMemberView) As Integer
        Sub Remove(ByVal Item As ICustomerRolesHouseholdMemberView)
        Overloads Sub Fill(ByVal CustomerConstituentRoleId As Long)

    End Interface
End Namespace
