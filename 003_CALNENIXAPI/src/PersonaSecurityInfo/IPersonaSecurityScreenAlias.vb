Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the PERSONA_SECURITY_SCREEN_ALIAS table.
''' </summary>
Public Interface IPersonaSecurityScreenAlias
    Inherits Core.IBusinessObject

    Property PersonaSecurityScreenAliasId() As Long

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    ''' <summary>
    ''' The persona code is an ICode here, with a string form, while organization and unit stay
    ''' plain strings.
    ''' </summary>
    Property PersonaCode() As CALNENIX.API.Core.ICode

    Property PersonaCodeString() As String


    Property OriginalScreenName() As String

    Property ScreenToOpen() As String

    Property ActiveFlag() As Boolean


    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long
End Interface
End Namespace
