' Declares a typed collection of IApplicationInterfaceParameterMaster objects.
Namespace ApplicationInfo
    ''' <Summary>
    ''' Defines a collection of Interface Parameter business objects.
    ''' </summary>
    Public Interface IApplicationInterfaceParameterMasters
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationInterfaceParameterMaster
        Overloads Function CreateNew() As IApplicationInterfaceParameterMaster
        Overloads Function AddNew() As IApplicationInterfaceParameterMaster
        Overloads Function Add(ByVal Item As IApplicationInterfaceParameterMaster) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationInterfaceParameterMaster)
        ''' <summary>
        ''' Fill selects by organization, organization unit, interface name and extension, the four
        ''' key fields of the master object, with the name passed as a String rather than an ICode.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal InterfaceName As String, ByVal InterfaceExt As String)

    End Interface
End Namespace
