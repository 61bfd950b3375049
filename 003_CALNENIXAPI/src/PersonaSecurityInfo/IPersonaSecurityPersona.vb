' Declares the editable contract for one persona, scoped by organization and unit codes, with its
' description, active flag, dashboard and home page settings. Besides member and user collections,
' it exposes two menu sets. One is loaded by FillPersonaMenu and edited by AssignMenus and
' DeleteMenus; the other uses FillPersonaMenuBase and AssignMenusBase. Each set is also offered as
' an ordered list of business objects. User assignment and menu changes are method calls, and
' ResetMenubarToBaseConfiguration reports its outcome as a Boolean.
Imports System.Collections.Generic
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the PERSONA table.
''' </summary>
Public Interface IPersonaSecurityPersona
    Inherits Core.IBusinessObject


    Property PersonaDescription() As String

    Property ActiveFlag() As Boolean

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    Property PersonaCode() As String

    ReadOnly Property Members() As IPersonaSecurityPersonaMembers
    ReadOnly Property AllUsers() As IPersonaSecurityOrganizationMembers

    ''' <summary>
    ''' Organization and unit each come as an ICode plus a writable string form, and HomePageType
    ''' and HomePage below follow the same pattern.
    ''' </summary>
    Property OrganizationId() As CALNENIX.API.Core.ICode
    Property OrganizationIdString() As String

    Property OrganizationUnitId() As CALNENIX.API.Core.ICode
    Property OrganizationUnitIdString() As String

    ReadOnly Property AllPersonaMenus() As IPersonaSecurityPersonaMenus
    ReadOnly Property MemberMenus() As IPersonaSecurityPersonaMenus

    ReadOnly Property MemberUserViewOnly() As IPersonaSecurityPersonaMemberViewList

    ReadOnly Property AllPersonaMenusBase() As IPersonaSecurityPersonaMenuBases

    ''' <summary>
    ''' The ordered variants return a plain List(Of IBusinessObject), so callers must cast each
    ''' entry back to the menu type before using menu properties.
    ''' </summary>
    ReadOnly Property OrderedAllPersonaMenus() As List(Of Core.IBusinessObject)
    ReadOnly Property OrderedAllPersonaMenusBase() As List(Of Core.IBusinessObject)

    Property DashboardURL() As String
    Property SuppressTaskFlag() As Boolean

    'Read-only, common persona dashboard reports to all organization-members
    ReadOnly Property BusinessIntelligenceDashboardReports() As BusinessIntelligenceSystemInfo.IBusinessIntelligenceDashboardReports

    ReadOnly Property RelatedSecurityGroup() As IPersonaSecurityGroup

    Property UseSimpleCusCentral() As Boolean
    Property HomePageType() As ICode
    Property HomePageTypeString() As String
    Property HomePage() As ICode
    Property HomePageString() As String
    ''' <summary>
    ''' AssignUser and UnAssignUser act on one user id, and the All variants take no argument.
    ''' </summary>
    Sub AssignUser(ByVal UserId As String)
    Sub UnAssignUser(ByVal UserId As String)
    Sub UnAssignUserAll()
    Sub AssignUserAll()
    Sub FillPersonaMenu(ByVal OrgId As String, ByVal OrgUnitId As String, ByVal PersonaCode As String)
    ''' <summary>
    ''' MenuId and SourceMenuId are Long, matching MenuId on the menu rows, and a Long is returned.
    ''' </summary>
    Function AssignMenus(ByVal MenuId As Long, ByVal SourceMenuId As Long) As Long
    Sub DeleteMenus(ByVal MenuId As Long)
    Sub FillPersonaMenuBase(ByVal PersonaCode As String)
    Function AssignMenusBase(ByVal MenuId As Long, ByVal SourceMenuId As Long) As Long
    Function ResetMenubarToBaseConfiguration() As Boolean
    Function GetApplicationNames() As ArrayList
    Function GetOtherCommandNames() As ArrayList
End Interface
End Namespace
