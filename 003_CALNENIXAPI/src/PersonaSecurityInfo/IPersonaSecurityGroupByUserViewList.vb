' Typed collection of IPersonaSecurityGroupByUserView, indexed by Integer through the default
' Item. Add returns an Integer.
Imports CALNENIX.API.Core

Namespace PersonaSecurityInfo
    Public Interface IPersonaSecurityGroupByUserViewList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IPersonaSecurityGroupByUserView
        Function CreateNew() As IPersonaSecurityGroupByUserView
        Function AddNew() As IPersonaSecurityGroupByUserView
        Function Add(ByVal Item As IPersonaSecurityGroupByUserView) As Integer
        Sub Remove(ByVal Item As IPersonaSecurityGroupByUserView)
        ''' <summary>
        ''' Fill takes GroupId first, then organization and unit, all as Strings, so a swapped pair
        ''' still compiles.
        ''' </summary>
        Sub Fill(ByVal GroupId As String, _
                     ByVal OrganizationId As String, _
                     ByVal OrganizationUnitId As String)
    End Interface
End Namespace
