' Typed collection of IPersonaSecurityGroupMember, the type that IPersonaSecurityGroup.Members and
' IPersonaSecurityApplicationPermission.GroupMembers return.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityGroupMembers
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityGroupMember
        Function CreateNew() As IPersonaSecurityGroupMember
        Function AddNew() As IPersonaSecurityGroupMember
        Function Add(ByVal Item As IPersonaSecurityGroupMember) As Integer
        Sub Remove(ByVal Item As IPersonaSecurityGroupMember)
        ''' <summary>
        ''' Fill takes GroupId, UserId, organization, unit, in the opposite order from
        ''' IPersonaSecurityGroupMemberViewList.Fill.
        ''' </summary>
        Sub Fill(ByVal GroupId As String, _
                    ByVal UserId As String, _
                    ByVal OrganizationId As String, _
                    ByVal OrganizationUnitId As String)
    End Interface
End Namespace
