' Declares one membership of a user in an organization and unit. The keys and default flag are
' editable and the audit fields are read-only. It navigates to the user, organization and unit
' records and to the groups and personas tied to the membership.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the ORGANIZATION_MEMBER table.
''' </summary>
Public Interface IPersonaSecurityOrganizationMember
    Inherits Core.IBusinessObject


    Property UserId() As String

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    ''' <summary>
    ''' MemberGroups and MemberPersonas are typed as member-link collections. AllGroups and
    ''' AllPersonas below return the group and persona collections themselves.
    ''' </summary>
    ReadOnly Property MemberGroups() As IPersonaSecurityGroupMembers

    ReadOnly Property MemberPersonas() As IPersonaSecurityPersonaMembers
    Property DefaultFlag() As Boolean
    ReadOnly Property AllGroups() As IPersonaSecurityGroups
    ReadOnly Property AllPersonas() As IPersonaSecurityPersonas
    ReadOnly Property OrganizationName() As String
    ReadOnly Property OrganizationUnitName() As String
    ReadOnly Property UserInfo() As IPersonaSecurityUser
    ReadOnly Property OrganizationUnitInfo() As ApplicationInfo.IApplicationOrganizationUnit

    ReadOnly Property OrganizationInfo() As ApplicationInfo.IApplicationOrganization

    ''' <summary>
    ''' Both lookups return a DataTable, and ForceFill is optional and False when omitted. Only the
    ''' application lookup takes an application type filter.
    ''' </summary>
    Function GetAssignedApplications(ByVal ApplicationType As String, Optional ByVal ForceFill As Boolean = False) As DataTable
    Function GetAssignedAccessPoints(Optional ByVal ForceFill As Boolean = False) As DataTable
End Interface
End Namespace
