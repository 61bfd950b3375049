' Presents a read-only row that pairs a household member (household id, member id and last-first
' name) with one constituent role of that customer in an organization and unit. The role data
' includes a role code, display order, primary and active flags, dates and comments. No member has
' a setter.
Imports CALNENIX.API.Core


Namespace CustomerInfo
    Public Interface ICustomerRolesHouseholdMemberView
        Inherits IBusinessObject

        ReadOnly Property CustomerHouseholdMemberId() As Long
        ReadOnly Property CustomerHouseholdId() As String
        ReadOnly Property LastFirstName() As String
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property ConstituentRoleCode() As ICode
        ReadOnly Property ConstituentRoleCodeString() As String
        ReadOnly Property DisplayOrder() As Integer
        ReadOnly Property PrimaryFlag() As Boolean
        ReadOnly Property BeginDate() As Date
        ReadOnly Property EndDate() As Date
        ReadOnly Property ActiveFlag() As Boolean
        ReadOnly Property Comments() As String
        ''' <summary>
        ''' It has the same name and type as the parameter of
        ''' ICustomerRolesHouseholdMemberViewList.Fill.
        ''' </summary>
        ReadOnly Property CustomerConstituentRoleId() As Long

    End Interface
End Namespace
