Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the PERSONA_MEMBER table.
''' </summary>
Public Interface IPersonaSecurityPersonaMemberView
    Inherits Core.IBusinessObject
    ReadOnly Property UserId() As String
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property PersonaDescription() As String
    ReadOnly Property Selection() As String
    ReadOnly Property PersonaCode() As String
    ''' <summary>
    ''' DefaultFlag and Selection are strings while ActiveFlag is a Boolean, so compare the first
    ''' two as text.
    ''' </summary>
    ReadOnly Property DefaultFlag() As String
    ReadOnly Property ActiveFlag() As Boolean
End Interface
End Namespace
