' Declares a read-only row of user, organization, unit, group, group name, a String Selection and
' ActiveFlag. No property can be set through this interface.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityGroupMemberView
        Inherits CALNENIX.API.Core.IBusinessObject

        ReadOnly Property UserId() As String
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property GroupId() As String
        ReadOnly Property GroupName() As String
        ReadOnly Property Selection() As String
        ReadOnly Property ActiveFlag() As Boolean
    End Interface
End Namespace
