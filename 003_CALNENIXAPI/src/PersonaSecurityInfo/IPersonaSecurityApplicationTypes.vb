' Typed collection of IPersonaSecurityApplicationType, indexed by Integer through the default
' Item. Add returns an Integer, and Fill takes one ApplicationTypeCode String.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityApplicationTypes
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityApplicationType
        Function CreateNew() As IPersonaSecurityApplicationType
        Function AddNew() As IPersonaSecurityApplicationType
        Function Add(ByVal Item As IPersonaSecurityApplicationType) As Integer
        Sub Remove(ByVal Item As IPersonaSecurityApplicationType)
        Sub Fill(ByVal ApplicationTypeCode As String)

    End Interface
End Namespace
