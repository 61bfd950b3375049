Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the PERSONA table.
''' </summary>
Public Interface IPersonaSecurityPersonas
    Inherits Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityPersona


    Function CreateNew() As IPersonaSecurityPersona

    Function AddNew() As IPersonaSecurityPersona

    Overloads Function Add(ByVal Item As IPersonaSecurityPersona) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityPersona)

    ''' <summary>
    ''' Fill order is persona, organization, unit. FillPersonaMenu takes the same three in the
    ''' reverse order: organization, unit, persona.
    ''' </summary>
    Overloads Sub Fill(ByVal PersonaCode As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
End Interface
End Namespace
