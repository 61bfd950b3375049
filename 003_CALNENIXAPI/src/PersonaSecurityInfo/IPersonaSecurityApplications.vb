' Typed collection of IPersonaSecurityApplication, the type that
' IPersonaSecurityApplicationType.Applications returns. Fill takes one Application String.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityApplications
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityApplication
        Function CreateNew() As IPersonaSecurityApplication
        Function AddNew() As IPersonaSecurityApplication
        Function Add(ByVal Item As IPersonaSecurityApplication) As Integer
        Sub Remove(ByVal Item As IPersonaSecurityApplication)
        Sub Fill(ByVal Application As String)

    End Interface
End Namespace
