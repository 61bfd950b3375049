' Declares one secured application, keyed by the String Application, with a type code pair and a
' set of Boolean switches. Group rights are handled per permission code: AssignGroupPrivilege and
' the other grant and revoke calls take a GroupId and a PermissionCode. FillMemberGroups takes a
' PermissionCode, and SaveApplicationPermissions accepts a whole DataTable. The groups are
' reachable both as typed collections and as the PermittedGroups and NonPermittedGroups DataViews.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityApplication
        Inherits IBusinessObject

        Property Application() As String
        Property ApplicationDescription() As String
        Property ApplicationTypeCode() As ICode
        Property ApplicationTypeCodeString() As String
        Property ActiveFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' MemberApplicationPermissions, AvailablePermissions and AvailableGroups are read-only
        ''' typed collections; the first holds IPersonaSecurityApplicationPermission rows.
        ''' </summary>
        ReadOnly Property MemberApplicationPermissions() As IPersonaSecurityApplicationPermissions
        ReadOnly Property AvailablePermissions() As IPersonaSecurityPermissions
        ReadOnly Property AvailableGroups() As IPersonaSecurityGroups
        ''' <summary>
        ''' PermittedGroups and NonPermittedGroups are ADO.NET DataViews rather than typed
        ''' collections, so callers read their rows by column name.
        ''' </summary>
        ReadOnly Property PermittedGroups() As DataView
        ReadOnly Property NonPermittedGroups() As DataView
        Property IsStandAlone() As Boolean
        ''' <summary>
        ''' ApplicationMetaViews and ReportingApplicationInfo come from the ApplicationInfo and
        ''' ReportingInfo namespaces and are read-only.
        ''' </summary>
        ReadOnly Property ApplicationMetaViews() As CALNENIX.API.ApplicationInfo.IApplicationMetadatasView
        Property OverrideSecurity() As Boolean
        ReadOnly Property OnlineReportInfo() As IPersonaSecurityOnlineReport
        ReadOnly Property OnlineReports() As IPersonaSecurityOnlineReports
        ReadOnly Property ReportingApplicationInfo() As CALNENIX.API.ReportingInfo.IReportingApplication
        ReadOnly Property AdministrativeFlag() As Boolean
        Property EnforceSegmentation() As Boolean
        Property AdvanceSearchFlag() As Boolean
        Property AllowUserViewFlag() As Boolean

        ''' <summary>
        ''' The single-group calls take a GroupId and a PermissionCode; the All calls take only the
        ''' PermissionCode.
        ''' </summary>
        Sub AssignGroupPrivilege(ByVal GroupId As String, ByVal PermissionCode As String)
        Sub UnAssignGroupPrivilegeAll(ByVal PermissionCode As String)
        Sub AssignGroupPrivilegeAll(ByVal PermissionCode As String)
        Sub UnAssignGroupPrivilege(ByVal GroupId As String, ByVal PermissionCode As String)
        ''' <summary>
        ''' FillMemberGroups takes a PermissionCode and returns nothing.
        ''' </summary>
        Sub FillMemberGroups(ByVal PermissionCode As String)
        ''' <summary>
        ''' SynchronizeWithBOEnvironment takes no arguments, unlike IPersonaSecurityGroup's overload
        ''' with an optional IsNewGroup.
        ''' </summary>
        Sub SynchronizeWithBOEnvironment()
        ''' <summary>
        ''' SaveApplicationPermissions takes a DataTable rather than typed rows and returns a
        ''' Boolean.
        ''' </summary>
        Function SaveApplicationPermissions(ByVal ApplicationPermissionsTable As DataTable) As Boolean

    End Interface
End Namespace
