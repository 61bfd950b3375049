' Declares an indexed collection of persona-by-user view rows, loaded by Fill with a persona code,
' organization and unit. Its items are read-only, yet the list still declares CreateNew, AddNew,
' Add and Remove like the editable collections.
Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents a read-only view of the PERSONA and USER_PERSONA tables.
''' </summary>
Public Interface IPersonaSecurityPersonaByUserViewList
    Inherits Core.IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityPersonaByUserView

    Function CreateNew() As IPersonaSecurityPersonaByUserView
    Function AddNew() As IPersonaSecurityPersonaByUserView
    Overloads Function Add(ByVal Item As IPersonaSecurityPersonaByUserView) As Integer
    Overloads Sub Remove(ByVal Item As IPersonaSecurityPersonaByUserView)

    Overloads Sub Fill(ByVal PersonaCode As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
End Interface
End Namespace
