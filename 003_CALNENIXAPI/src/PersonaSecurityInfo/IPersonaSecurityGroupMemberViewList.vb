' Typed collection of IPersonaSecurityGroupMemberView, the type that
' IPersonaSecurityGroup.MemberUserViewOnly returns.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityGroupMemberViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityGroupMemberView
        Function CreateNew() As IPersonaSecurityGroupMemberView
        Function AddNew() As IPersonaSecurityGroupMemberView
        Function Add(ByVal Item As IPersonaSecurityGroupMemberView) As Integer
        Sub Remove(ByVal Item As IPersonaSecurityGroupMemberView)
        ''' <summary>
        ''' Fill here puts OrganizationId and OrganizationUnitId first and then GroupId and UserId.
        ''' IPersonaSecurityGroupMembers.Fill uses the reverse order, and since all four are
        ''' Strings, a wrong order still compiles.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, _
                     ByVal OrganizationUnitId As String, _
                     ByVal GroupId As String, _
                     ByVal UserId As String)
    End Interface
End Namespace
