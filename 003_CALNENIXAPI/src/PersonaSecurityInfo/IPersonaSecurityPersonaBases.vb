Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the PERSONA_BASE table.
''' </summary>
Public Interface IPersonaSecurityPersonaBases
    Inherits Core.IBusinessObjectCollection


    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityPersonaBase


    Function CreateNew() As IPersonaSecurityPersonaBase

    Function AddNew() As IPersonaSecurityPersonaBase

    Overloads Function Add(ByVal Item As IPersonaSecurityPersonaBase) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityPersonaBase)

    ''' <summary>
    ''' Fill takes only a persona code, matching the base row, which has no organization or unit.
    ''' </summary>
    Overloads Sub Fill(ByVal PersonaCode As String)
End Interface
End Namespace
