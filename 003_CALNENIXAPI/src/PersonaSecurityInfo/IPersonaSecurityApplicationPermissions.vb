' Typed collection of IPersonaSecurityApplicationPermission, returned by
' MemberApplicationPermissions on both applications and groups.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityApplicationPermissions
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityApplicationPermission
        Function CreateNew() As IPersonaSecurityApplicationPermission
        Function AddNew() As IPersonaSecurityApplicationPermission
        Function Add(ByVal Item As IPersonaSecurityApplicationPermission) As Integer
        Sub Remove(ByVal Item As IPersonaSecurityApplicationPermission)
        ''' <summary>
        ''' Fill takes five Strings in the order Application, PermissionCode, GroupId, organization,
        ''' unit; a swapped pair still compiles.
        ''' </summary>
        Sub Fill(ByVal Application As String, ByVal PermissionCode As String, ByVal GroupId As String, _
                    ByVal OrganizationId As String, _
                    ByVal OrganizationUnitId As String)
    End Interface

End Namespace
