' Defines the contract for a customer's abstract staff role and its typed collection. A role
' carries one customer (master/sub pair) in one organization unit, a staff role code, an
' administrator flag, a begin/end date range and default call and submission values. The
' collection is filled by CustomerAbstractRoleId alone.
Option Explicit On
Option Strict On
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerAbstractStaffRole
        Inherits Core.IBusinessObject

        Property CustomerAbstractRoleId As Long

        Property OrganizationId As String
        Property OrganizationUnitId As String

        Property MasterCustomerId As String
        Property SubCustomerId As Integer

        ''' <summary>
        ''' StaffRoleCode and StaffRoleCodeString, like DefaultSubmissionTypeCode and its String
        ''' twin, are declared as a pair: one typed Core.ICode and one String.
        ''' </summary>
        Property StaffRoleCode As Core.ICode
        Property StaffRoleCodeString As String

        Property AdministratorFlag As Boolean

        Property BeginDate As DateTime
        Property EndDate As DateTime
        ''' <summary>
        ''' ActiveFlag has no setter, unlike BeginDate and EndDate.
        ''' </summary>
        ReadOnly Property ActiveFlag As Boolean

        ReadOnly Property AddedOn As DateTime
        ReadOnly Property AddedBy As String

        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ChangedBy As String

        ReadOnly Property ConcurrencyId As Long

        ReadOnly Property CustomerInfo As ICustomer
        Property DefaultCallCode As String
        Property DefaultSubmissionTypeCode As Core.ICode
        Property DefaultSubmissionTypeCodeString As String
        Property DefaultAbstractSubmissionTypeCode As String
    End Interface

    Public Interface ICustomerAbstractStaffRoles
        Inherits Core.IBusinessObjectCollection

        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerAbstractStaffRole
        Function CreateNew() As ICustomerAbstractStaffRole
        Function AddNew() As ICustomerAbstractStaffRole
        Function Add(ByVal Item As ICustomerAbstractStaffRole) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerAbstractStaffRole)
        Sub Fill(ByVal CustomerAbstractRoleId As Long)
    End Interface

End Namespace
