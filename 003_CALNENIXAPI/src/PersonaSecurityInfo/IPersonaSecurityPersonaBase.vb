Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the PERSONA_BASE table.
''' </summary>
Public Interface IPersonaSecurityPersonaBase
    Inherits Core.IBusinessObject


    Property PersonaDescription() As String

    Property ActiveFlag() As Boolean

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long

    ''' <summary>
    ''' Unlike the persona row, this contract has no organization or unit properties.
    ''' </summary>
    Property PersonaCode() As String

End Interface
End Namespace
