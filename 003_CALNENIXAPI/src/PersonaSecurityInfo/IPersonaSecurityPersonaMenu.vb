' Declares one editable entry of a persona's menu tree. MenuId and ParentMenuId place it in the
' tree and DisplayOrder orders it. It is scoped by persona, organization and unit and carries a
' caption, image, tooltip, access point and command string.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the PERSONA_MENU table.
''' </summary>
Public Interface IPersonaSecurityPersonaMenu
    Inherits Core.IBusinessObject


    Property ActiveFlag() As Boolean

    Property DisplayOrder() As Integer

    Property MenuCaption() As String

    Property ImageName() As String

    Property Command() As String
    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    Property MenuId() As Long

    Property ParentMenuId() As Long

    Property AccessPointCode() As String

    Property ToolTip() As String


    Property OrganizationUnitId() As String


    Property OrganizationId() As String


    Property PersonaCode() As String

    ''' <summary>
    ''' CommandName, CommandType and CommandScheme are read-only; of the command fields, only
    ''' Command is settable.
    ''' </summary>
    ReadOnly Property CommandName() As String
    ReadOnly Property CommandType() As String
    ReadOnly Property CommandScheme() As String
End Interface
End Namespace
