' Declares a read-only row that joins persona details with the user it is assigned to, keyed by
' user, organization, unit and persona code. Every member is ReadOnly, so a row cannot be changed
' through this view.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents a read-only view of the PERSONA and USER_PERSONA tables .
''' </summary>
Public Interface IPersonaSecurityPersonaByUserView
    Inherits Core.IBusinessObject


    ReadOnly Property UserId() As String

    ReadOnly Property PersonaDescription() As String

    ReadOnly Property ActiveFlag() As Boolean

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Long


    ReadOnly Property OrganizationId() As String


    ReadOnly Property OrganizationUnitId() As String


    ReadOnly Property PersonaCode() As String

End Interface
End Namespace
