' Typed collection of IPersonaSecurityAccesspointPermission, returned by
' IPersonaSecurityAccesspoint.MemberGroups and IPersonaSecurityGroup.MemberAccesspoints.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityAccesspointPermissions
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityAccesspointPermission
        Function CreateNew() As IPersonaSecurityAccesspointPermission
        Function AddNew() As IPersonaSecurityAccesspointPermission
        Function Add(ByVal Item As IPersonaSecurityAccesspointPermission) As Integer
        Sub Remove(ByVal Item As IPersonaSecurityAccesspointPermission)
        ''' <summary>
        ''' Fill takes four Strings in the order GroupId, AccesspointCode, organization, unit. Since
        ''' all are Strings, a swapped pair still compiles.
        ''' </summary>
        Sub Fill(ByVal GroupId As String, _
                    ByVal AccesspointCode As String, _
                    ByVal OrganizationId As String, _
                    ByVal OrganizationUnitId As String)
    End Interface
End Namespace
