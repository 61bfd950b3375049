' Declares one grant of an application permission code to a group, scoped by organization and
' unit.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityApplicationPermission
        Inherits IBusinessObject

        Property Application() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' ApplicationInfo, GroupInfo, the description and name Strings and GroupMembers are
        ''' read-only, so a grant is edited only through Application, GroupId, PermissionCode and
        ''' the organization fields.
        ''' </summary>
        ReadOnly Property ApplicationInfo() As IPersonaSecurityApplication
        ReadOnly Property ApplicationDescription() As String
        Property GroupId() As String
        ReadOnly Property GroupInfo() As IPersonaSecurityGroup
        ReadOnly Property GroupName() As String
        ''' <summary>
        ''' IsObjectStateAdded exposes a Boolean about the object's state and is read-only.
        ''' </summary>
        ReadOnly Property IsObjectStateAdded() As Boolean
        ReadOnly Property GroupMembers() As IPersonaSecurityGroupMembers
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property PermissionCode() As String

    End Interface

End Namespace
