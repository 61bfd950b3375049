' Declares one membership of a user in a group, scoped by organization and unit.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityGroupMember
        Inherits IBusinessObject

        Property GroupId() As String
        Property UserId() As String
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' GroupInfo, UserInfo, UserName and GroupName are read-only, so a membership is edited
        ''' only through GroupId, UserId and the organization fields. IsObjectStateAdded exposes a
        ''' Boolean about the object's state.
        ''' </summary>
        ReadOnly Property GroupInfo() As IPersonaSecurityGroup
        ReadOnly Property UserInfo() As IPersonaSecurityUser
        ReadOnly Property UserName() As String
        ReadOnly Property GroupName() As String
        ReadOnly Property IsObjectStateAdded() As Boolean
    End Interface
End Namespace
