' Declares one link between a group and an access point, scoped by organization and unit.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityAccesspointPermission
        Inherits IBusinessObject

        Property GroupId() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property AccesspointCode() As String
        ''' <summary>
        ''' AccesspointInfo, GroupInfo and their name and description Strings are read-only, so the
        ''' link is edited only through GroupId and AccesspointCode. IsObjectStateAdded exposes a
        ''' Boolean about the object's state.
        ''' </summary>
        ReadOnly Property AccesspointInfo() As IPersonaSecurityAccesspoint
        ReadOnly Property GroupInfo() As IPersonaSecurityGroup
        ReadOnly Property GroupName() As String
        ReadOnly Property AccesspointDescription() As String
        ReadOnly Property IsObjectStateAdded() As Boolean
        Property OrganizationId() As String
        Property OrganizationUnitId() As String

    End Interface
End Namespace
