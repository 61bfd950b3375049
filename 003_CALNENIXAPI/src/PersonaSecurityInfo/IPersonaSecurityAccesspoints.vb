' Typed collection of IPersonaSecurityAccesspoint, indexed by Integer through the default Item.
' Add returns an Integer, and Fill takes one AccesspointCode String.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityAccesspoints
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityAccesspoint
        Function CreateNew() As IPersonaSecurityAccesspoint
        Function AddNew() As IPersonaSecurityAccesspoint
        Function Add(ByVal Item As IPersonaSecurityAccesspoint) As Integer
        Sub Remove(ByVal Item As IPersonaSecurityAccesspoint)
        Sub Fill(ByVal AccesspointCode As String)
    End Interface
End Namespace
