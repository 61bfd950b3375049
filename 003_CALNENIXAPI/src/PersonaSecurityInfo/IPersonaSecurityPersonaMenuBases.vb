Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the PERSONA_MENU_BASE table.
''' </summary>
Public Interface IPersonaSecurityPersonaMenuBases
    Inherits Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityPersonaMenuBase


    Function CreateNew() As IPersonaSecurityPersonaMenuBase

    Function AddNew() As IPersonaSecurityPersonaMenuBase

    Overloads Function Add(ByVal Item As IPersonaSecurityPersonaMenuBase) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityPersonaMenuBase)

    ''' <summary>
    ''' Fill takes a persona code and a Long menu id. The PERSONA_MENU collection adds organization
    ''' and unit between them.
    ''' </summary>
    Overloads Sub Fill(ByVal PersonaCode As String, ByVal MenuId As Long)
End Interface
End Namespace
