' Declares a typed collection of IApplicationInterfaceParameter objects whose Fill selects by
' organization, organization unit, interface name and parameter name.
Namespace ApplicationInfo
    ''' <Summary>
    ''' Defines a collection of Interface Parameter business objects.
    ''' </summary>
    Public Interface IApplicationInterfaceParameters
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationInterfaceParameter
        Overloads Function CreateNew() As IApplicationInterfaceParameter
        Overloads Function AddNew() As IApplicationInterfaceParameter
        Overloads Function Add(ByVal Item As IApplicationInterfaceParameter) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationInterfaceParameter)
        ''' <summary>
        ''' Unlike the detail and master collections, this Fill takes no extension and no record
        ''' type.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal InterfaceName As String, ByVal ParameterName As String)
    End Interface
End Namespace
