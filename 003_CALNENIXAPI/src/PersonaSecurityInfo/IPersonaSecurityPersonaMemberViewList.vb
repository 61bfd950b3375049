Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the PERSONA_MEMBER table.
''' </summary>
Public Interface IPersonaSecurityPersonaMemberViewList
    Inherits Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityPersonaMemberView


    Function CreateNew() As IPersonaSecurityPersonaMemberView

    Function AddNew() As IPersonaSecurityPersonaMemberView

    Overloads Function Add(ByVal Item As IPersonaSecurityPersonaMemberView) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityPersonaMemberView)

    ''' <summary>
    ''' Argument order is organization, unit, persona, user. The PersonaMembers Fill starts with
    ''' persona, so positional calls must not be swapped.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal PersonaCode As String, ByVal UserId As String)

End Interface
End Namespace
