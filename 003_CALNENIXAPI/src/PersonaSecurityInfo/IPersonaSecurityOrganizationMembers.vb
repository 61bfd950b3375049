Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations on a collection of rows in the ORGANIZATION_MEMBER table.
''' </summary>
Public Interface IPersonaSecurityOrganizationMembers
    Inherits Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityOrganizationMember


    Function CreateNew() As IPersonaSecurityOrganizationMember

    Function AddNew() As IPersonaSecurityOrganizationMember

    ''' <summary>
    ''' Typed overloads of the inherited Add and Remove.
    ''' </summary>
    Overloads Function Add(ByVal Item As IPersonaSecurityOrganizationMember) As Integer

    Overloads Sub Remove(ByVal Item As IPersonaSecurityOrganizationMember)

    ''' <summary>
    ''' Fill takes user, organization and organization unit, the same three string values a member
    ''' row exposes.
    ''' </summary>
    Overloads Sub Fill(ByVal UserId As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
End Interface
End Namespace
