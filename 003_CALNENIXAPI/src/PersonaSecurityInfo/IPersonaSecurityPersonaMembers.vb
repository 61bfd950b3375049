Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the PERSONA_MEMBER table.
''' </summary>
Public Interface IPersonaSecurityPersonaMembers
    Inherits Core.IBusinessObjectCollection


    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityPersonaMember


    Function CreateNew() As IPersonaSecurityPersonaMember

    Function AddNew() As IPersonaSecurityPersonaMember

    Overloads Function Add(ByVal Item As IPersonaSecurityPersonaMember) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityPersonaMember)

    ''' <summary>
    ''' Order is persona, user, organization, unit. All four are strings, so a swapped argument
    ''' still compiles.
    ''' </summary>
    Overloads Sub Fill(ByVal PersonaCode As String, ByVal UserId As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
End Interface
End Namespace
