Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the PERSONA_SECURITY_SCREEN_ALIAS table.
''' </summary>
Public Interface IPersonaSecurityScreenAliases
    Inherits Core.IBusinessObjectCollection


    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityScreenAlias


    Function CreateNew() As IPersonaSecurityScreenAlias

    Function AddNew() As IPersonaSecurityScreenAlias

    Overloads Function Add(ByVal Item As IPersonaSecurityScreenAlias) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityScreenAlias)

    ''' <summary>
    ''' Fill takes only the Long alias id. This contract has no Fill by organization, unit or
    ''' persona.
    ''' </summary>
    Overloads Sub Fill(ByVal PersonaSecurityScreenAliasId As Long)
End Interface
End Namespace
