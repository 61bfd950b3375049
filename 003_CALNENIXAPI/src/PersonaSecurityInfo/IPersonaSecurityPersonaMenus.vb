Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the PERSONA_MENU table.
''' </summary>
Public Interface IPersonaSecurityPersonaMenus
    Inherits Core.IBusinessObjectCollection


    ''' <summary>
    ''' Default property, so the collection can be indexed directly.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityPersonaMenu


    Function CreateNew() As IPersonaSecurityPersonaMenu

    Function AddNew() As IPersonaSecurityPersonaMenu

    Overloads Function Add(ByVal Item As IPersonaSecurityPersonaMenu) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityPersonaMenu)

    ''' <summary>
    ''' Three string arguments come before the menu id, so swapping organization and unit still
    ''' compiles.
    ''' </summary>
    Overloads Sub Fill(ByVal PersonaCode As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MenuId As Long)
End Interface
End Namespace
