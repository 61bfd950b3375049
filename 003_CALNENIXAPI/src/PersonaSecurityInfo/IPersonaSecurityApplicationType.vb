' Declares one application type, keyed by a String ApplicationTypeCode, with a description and an
' ActiveFlag.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityApplicationType
        Inherits IBusinessObject

        Property ApplicationTypeDescription() As String
        Property ActiveFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property ApplicationTypeCode() As String
        ''' <summary>
        ''' Applications is read-only and typed IPersonaSecurityApplications, so a type exposes its
        ''' applications as a collection.
        ''' </summary>
        ReadOnly Property Applications() As IPersonaSecurityApplications
    End Interface

End Namespace
