' Declares one persona assignment for a user within an organization and unit. The keys and
' default-persona flag are editable and the audit fields are read-only. It navigates to the
' persona and user records and exposes their display names.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the PERSONA_MEMBER table.
''' </summary>
Public Interface IPersonaSecurityPersonaMember
    Inherits Core.IBusinessObject


    Property UserId() As String

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    Property PersonaCode() As String

    ReadOnly Property UserName() As String

    ReadOnly Property PersonaDescription() As String

    ReadOnly Property PersonaInfo() As IPersonaSecurityPersona

    ReadOnly Property UserInfo() As IPersonaSecurityUser

    ReadOnly Property IsObjectStateAdded() As Boolean

    ''' <summary>
    ''' IsDefaultPersona is writable, unlike the read-only names and info links above it.
    ''' </summary>
    Property IsDefaultPersona() As Boolean
End Interface
End Namespace
