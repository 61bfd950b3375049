' Declares a typed collection of IApplicationInterfaceParameterDetail objects, the type that
' IApplicationInterfaceParameterMaster exposes as Details.
Namespace ApplicationInfo
    ''' <Summary>
    ''' Defines a collection of Interface Parameter Detail business objects.
    ''' </summary>
    Public Interface IApplicationInterfaceParameterDetails
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationInterfaceParameterDetail
        Overloads Function CreateNew() As IApplicationInterfaceParameterDetail
        Overloads Function AddNew() As IApplicationInterfaceParameterDetail
        Overloads Function Add(ByVal Item As IApplicationInterfaceParameterDetail) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationInterfaceParameterDetail)
        ''' <summary>
        ''' Fill takes six string keys in the order organization, unit, interface name, record type,
        ''' extension and parameter name. Record type comes before extension here, so positional
        ''' callers must match this order.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal InterfaceName As String, ByVal RecordType As String, ByVal InterfaceExt As String, ByVal ParameterName As String)
    End Interface
End Namespace
