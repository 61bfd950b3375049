' One constituent role held by a customer within an organization unit. It has a role code pair, a
' primary flag, begin and end dates, comments and read-only audit fields, plus a back reference to
' the customer and a settable DisplayOrder.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.Cache
Imports CALNENIX.API.Validation

Namespace CustomerInfo

    Public Interface ICustomerConstituentRole
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties"

#Region " From tt_a_cust_cstuent_roles table"

        Property CustomerConstituentRoleId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property ConstituentRoleCode() As CALNENIX.API.Core.ICode
        Property ConstituentRoleCodeString() As String
        Property PrimaryFlag() As Boolean
        Property BeginDate() As Date
        Property EndDate() As Date
        ''' <summary>
        ''' ActiveFlag is ReadOnly, so unlike PrimaryFlag it cannot be switched through this
        ''' interface.
        ''' </summary>
        ReadOnly Property ActiveFlag() As Boolean
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

#End Region

        ReadOnly Property CustomerInfo() As ICustomer
        Property DisplayOrder() As Integer

#End Region

    End Interface
End Namespace
