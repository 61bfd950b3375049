' Declares the full editable contract for one user account: profile, contact and language
' settings, flags, password handling, lockout, expiration, and customer, manager and search group
' data. Group and persona membership changes through per-item Assign and UnAssign calls or through
' bulk Save methods that take a DataTable and a user id. Read-only collections expose group,
' persona, organization, access point and permission links, with separate view-only lists for
' groups and personas. Capability flags such as IsAdministrator are read-only, and open and
' available AR batch lists sit beside the batch methods.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the USER table.
''' </summary>
Public Interface IPersonaSecurityUser
    Inherits Core.IBusinessObject


    Property UserId() As String

    Property UserName() As String

    Property Description() As String

    Property ActiveFlag() As Boolean

    Property NetworkAccountFlag() As Boolean

    Property SuperUserFlag() As Boolean

    Property BroadcastUserId() As String

    Property ReplyToEmailAddress() As String

    Property FaxEmailAddress() As String

    Property FaxName() As String

    Property LanguageCode() As CALNENIX.API.Core.ICode

    Property LanguageCodeString() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    ''' <summary>
    ''' ChangePassword takes no arguments, so any values it needs, such as these password strings,
    ''' must already be set on the object.
    ''' </summary>
    Property CurrentPassword() As String

    Property NewPasswordConfirmed() As String
    Property BroadcastPassword() As String
    ''' <summary>
    ''' Group and persona assignment mirror each other, with a single-id Assign and UnAssign plus
    ''' All variants that take no arguments.
    ''' </summary>
    Sub AssignGroup(ByVal GroupId As String)
    Sub AssignGroupAll()
    Sub UnAssignGroup(ByVal GroupId As String)
    Sub UnAssignGroupAll()
    Function ChangePassword() As Boolean
    Sub AssignPersona(ByVal PersonaCode As String)
    Sub UnAssignPersona(ByVal PersonaCode As String)
    Sub AssignPersonaAll()
    Sub UnAssignPersonaAll()
    ''' <summary>
    ''' ResetPassword and CreateDefaultPassword are each overloaded: these take the new password,
    ''' and the overloads further down take none.
    ''' </summary>
    Sub CreateDefaultPassword(ByVal NewPassword As String) 'new password entry
    Sub ResetPassword(ByVal NewPassword As String) 'new password entry
    ''' <summary>
    ''' The organization and unit are passed explicitly because a user can hold several entries in
    ''' MemberOrganizations.
    ''' </summary>
    Sub SetAsDefaultPersona(ByVal OrgId As String, ByVal OrgUnitId As String, ByVal PersonaCode As String)
    Sub SetAsDefaultOrganization(ByVal OrgId As String, ByVal OrgUnitId As String)
    Sub SynchronizeWithBOEnvironment() 'update both BO and PSM with changes of user if network id is existing

    Sub ResetPassword() 'generated password
    Sub CreateDefaultPassword() 'generated password
    Sub RefreshUser()
    Function GetMemberGroupAssignment() As DataTable 'even unassigned groups are in the table
    ''' <summary>
    ''' Each Save method receives the whole assignment as a DataTable plus a user id passed
    ''' separately from this object's UserId, and returns success as a Boolean.
    ''' </summary>
    Function SaveAssignedOrganizations(ByVal AssignedOrgs As DataTable, ByVal UserId As String, ByVal DefaultOrg As String, ByVal DefaultOrgUnit As String) As Boolean
    Function SaveAssignedPersonas(ByVal AssignedPersonas As DataTable, ByVal UserId As String) As Boolean
    Function SaveAssignedSecurityGroups(ByVal AssignedGroups As DataTable, ByVal UserId As String) As Boolean
    Sub SynchronizeWithPIDBEnvironment() 'update both PID and PSM (also BO) with changes on active and losing users from the last extract
    Function GetMemberGroupAssignmentOrgID(ByVal OrgID As String) As DataTable
    Function CloseEditingBatches(ByVal Batches As String) As Boolean 'String Batches delimited by comma
    Function PostAvailableBatches(ByVal Batches As String) As Boolean 'String Batches delimited by comma
    Function IsNetworkIDValid() As Boolean

    ''' <summary>
    ''' These collections are read-only properties, so membership is changed through the Assign,
    ''' UnAssign and Save methods, not by replacing a collection.
    ''' </summary>
    ReadOnly Property MemberGroups() As IPersonaSecurityGroupMembers

    Property NewPassword() As String

    ReadOnly Property MemberAccesspoints() As IPersonaSecurityAccesspoints

    ReadOnly Property CanUseApplicationDesigner() As Boolean

    ReadOnly Property CanUseDatabaseDesigner() As Boolean

    ReadOnly Property CanPublishScreens() As Boolean

    ReadOnly Property MemberApplicationPermissions() As IPersonaSecurityApplicationPermissions

    ReadOnly Property MemberPersonas() As IPersonaSecurityPersonaMembers

    Property LastPasswordChangeDate() As Date

    Property IsPasswordChangeRequired() As Boolean

    ReadOnly Property PeeBytes() As Byte()

    ReadOnly Property MemberOrganizations() As IPersonaSecurityOrganizationMembers

    Property EmailAddress() As String

    ReadOnly Property MemberGroupViewOnly() As IPersonaSecurityGroupMemberViewList
    ReadOnly Property MemberPersonaViewOnly() As IPersonaSecurityPersonaMemberViewList
    Property AccountExpirationDate() As Date
    ReadOnly Property IsAdministrator() As Boolean
    ReadOnly Property CanUseDebugTools() As Boolean

    ''' <summary>
    ''' IsUserLocked and LockedoutTime are both writable, and no separate unlock method is declared.
    ''' </summary>
    Property IsUserLocked As Boolean
    Property LockedoutTime As Date
    ReadOnly Property LoginHistories() As IPersonaSecurityUserLoginHistories
    Property SubCustomerId As Integer
    Property MasterCustomerId As String

    Property PrimarySearchGroup As String
    Property LabelName As String
    ReadOnly Property PrimarySearchGroupName As String

    Property NetworkId As String

    Property AllowEmailAlertFlag As Boolean
    Property ManagedByUserId As String
    ReadOnly Property ManagerForUsersList() As ArrayList

    ''' <summary>
    ''' Both lists use the AR batch collection type, while CloseEditingBatches and
    ''' PostAvailableBatches take batches as a single string.
    ''' </summary>
    ReadOnly Property OpenFarBatches() As CALNENIX.API.AccountingInfo.IARBatches
    ReadOnly Property AvailableFarBatches() As CALNENIX.API.AccountingInfo.IARBatches

    Property ContactTrackingStaffFlag As Boolean
    Property AutoCreateBatchFlag As Boolean
End Interface
End Namespace
