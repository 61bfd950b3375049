' Declares one security group, keyed by GroupId and scoped by an organization and unit. It holds
' Boolean designer and publishing rights. Users, access points and application permissions each
' have a member view and, for users and access points, a non-member view. The grant and revoke
' methods take a UserId, an AccesspointCode, or an Application with a PermissionCode. Application
' permissions can also be saved in bulk from a DataTable.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityGroup
        Inherits IBusinessObject

        Property GroupId() As String
        Property GroupName() As String
        Property GroupDescription() As String
        Property ActiveFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' Members, NonMembers and AllPossibleMembers use three different collection types:
        ''' IPersonaSecurityGroupMembers, IPersonaSecurityUsers and
        ''' IPersonaSecurityOrganizationMembers.
        ''' </summary>
        ReadOnly Property Members() As IPersonaSecurityGroupMembers
        Property CanUseApplicationDesigner() As Boolean
        Property CanUseDatabaseDesigner() As Boolean
        Property CanPublishScreens() As Boolean
        ''' <summary>
        ''' MemberAccesspoints uses the permission-row collection, while NonMemberAccesspoints and
        ''' AllAccesspoints use IPersonaSecurityAccesspoints.
        ''' </summary>
        ReadOnly Property MemberAccesspoints() As IPersonaSecurityAccesspointPermissions
        ReadOnly Property NonMembers() As IPersonaSecurityUsers
        ReadOnly Property NonMemberAccesspoints() As IPersonaSecurityAccesspoints
        ReadOnly Property MemberApplicationPermissions() As IPersonaSecurityApplicationPermissions
        ReadOnly Property AllApplications() As IPersonaSecurityApplications
        ''' <summary>
        ''' MemberPermissions and NonMemberPermissions are ADO.NET DataViews rather than typed
        ''' collections.
        ''' </summary>
        ReadOnly Property MemberPermissions() As DataView
        ReadOnly Property NonMemberPermissions() As DataView
        ReadOnly Property AllPossibleMembers() As IPersonaSecurityOrganizationMembers
        ReadOnly Property AllAccesspoints() As IPersonaSecurityAccesspoints
        ''' <summary>
        ''' OrganizationId and OrganizationUnitId are ICode/String pairs here, whereas
        ''' IPersonaSecurityGroupMember declares them as plain Strings.
        ''' </summary>
        Property OrganizationId() As ICode
        Property OrganizationIdString() As String
        Property OrganizationUnitId() As ICode
        Property OrganizationUnitIdString() As String
        ''' <summary>
        ''' MemberUserViewOnly is typed IPersonaSecurityGroupMemberViewList, whose items expose only
        ''' read-only properties.
        ''' </summary>
        ReadOnly Property MemberUserViewOnly() As IPersonaSecurityGroupMemberViewList
        Property CanUseDebugTools() As Boolean
        Property CanUseVisualStyleDesigner() As Boolean
        Property CanUseWebDesigner() As Boolean
        Property CanUseUnifiedSearch() As Boolean
        Property CanUseWebServicesDesigner() As Boolean
        Property CanPublishWebServices() As Boolean
        ''' <summary>
        ''' The user grant and revoke calls take a UserId String; the All variants take no argument.
        ''' </summary>
        Sub AssignMember(ByVal UserId As String)
        Sub AssignMemberAll()
        Sub UnAssignMember(ByVal UserId As String)
        Sub UnAssignMemberAll()
        ''' <summary>
        ''' The access point grant and revoke calls take an AccesspointCode; the All variants take
        ''' no argument.
        ''' </summary>
        Sub AssignAccesspoint(ByVal AccesspointCode As String)
        Sub AssignAccesspointAll()
        Sub UnAssignAccesspoint(ByVal AccesspointCode As String)
        Sub UnAssignAccesspointAll()
        ''' <summary>
        ''' FillApplicationPermissions, AssignApplicationPermissionAll and
        ''' UnAssignApplicationPermissionAll take only an Application; the single-permission calls
        ''' also take a PermissionCode.
        ''' </summary>
        Sub FillApplicationPermissions(ByVal Application As String)
        Sub AssignApplicationPermission(ByVal Application As String, ByVal PermissionCode As String)
        Sub AssignApplicationPermissionAll(ByVal Application As String)
        Sub UnAssignApplicationPermission(ByVal Application As String, ByVal PermissionCode As String)
        Sub UnAssignApplicationPermissionAll(ByVal Application As String)
        ''' <summary>
        ''' IsNewGroup is optional and defaults to False, so existing callers that pass no argument
        ''' get the False path.
        ''' </summary>
        Sub SynchronizeWithBOEnvironment(Optional ByVal IsNewGroup As Boolean = False)
        ''' <summary>
        ''' SaveApplicationPermissions takes a DataTable and returns a Boolean, with the same
        ''' signature as on IPersonaSecurityApplication.
        ''' </summary>
        Function SaveApplicationPermissions(ByVal ApplicationPermissionsTable As DataTable) As Boolean
    End Interface
End Namespace
