Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the PERSONA_MENU_BASE table.
''' </summary>
Public Interface IPersonaSecurityPersonaMenuBase
    Inherits Core.IBusinessObject


    ''' <summary>
    ''' Same menu shape as PERSONA_MENU but without organization, unit or the read-only command
    ''' parts.
    ''' </summary>
    Property MenuId() As Long

    Property ParentMenuId() As Long

    Property ActiveFlag() As Boolean

    Property DisplayOrder() As Integer

    Property MenuCaption() As String

    Property ImageName() As String

    Property Command() As String

    Property Tooltip() As String


    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    Property AccessPointCode() As String

    Property PersonaCode() As String

End Interface
End Namespace
