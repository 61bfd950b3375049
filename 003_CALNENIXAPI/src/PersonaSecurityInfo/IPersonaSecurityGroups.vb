' Typed collection of IPersonaSecurityGroup, indexed by Integer through the default Item. Add
' returns an Integer.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityGroups
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityGroup
        Function CreateNew() As IPersonaSecurityGroup
        Function AddNew() As IPersonaSecurityGroup
        Function Add(ByVal Item As IPersonaSecurityGroup) As Integer
        Sub Remove(ByVal Item As IPersonaSecurityGroup)
        ''' <summary>
        ''' Fill takes GroupId, then organization and unit, all as Strings.
        ''' </summary>
        Sub Fill(ByVal GroupId As String, _
                     ByVal OrganizationId As String,
                     ByVal OrganizationUnitId As String)
    End Interface
End Namespace
