' Declares one editable favorite entry for a user within an organization and unit, identified by a
' Long id. It carries a category as an ICode plus its string, a caption, a command string, a
' DisplayOrder and an active flag.
Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the USER_FAVORITE_APPLICATION table.
''' </summary>
Public Interface IPersonaSecurityUserFavoriteApplication
    Inherits Core.IBusinessObject

    Property PersonaSecurityUserFavoriteApplicationId() As Long

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    Property UserId() As String

    Property CategoryCode() As CALNENIX.API.Core.ICode

    Property CategoryCodeString() As String

    Property Caption() As String

    Property Command() As String

    Property DisplayOrder() As Integer

    Property ActiveFlag() As Boolean

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    ''' <summary>
    ''' As on persona menus, the command's name, type and scheme are read-only; of the command
    ''' fields, only Command is settable.
    ''' </summary>
    ReadOnly Property CommandName() As String
    ReadOnly Property CommandType() As String
    ReadOnly Property CommandScheme() As String

End Interface
End Namespace
