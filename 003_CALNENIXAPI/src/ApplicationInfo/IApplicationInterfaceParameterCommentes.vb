' Declares a typed collection of IApplicationInterfaceParameterComments objects, and
' IApplicationInterfaceParameter exposes such a collection through ParameterComments. Fill selects
' by subsystem, interface name and parameter name, the same three key properties that the comment
' object declares.
Namespace ApplicationInfo
    ''' <Summary>
    ''' Defines a collection of Interface Parameter Comments business objects.
    ''' </summary>
    Public Interface IApplicationInterfaceParameterCommentes
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationInterfaceParameterComments
        Overloads Function CreateNew() As IApplicationInterfaceParameterComments
        Overloads Function AddNew() As IApplicationInterfaceParameterComments
        Overloads Function Add(ByVal Item As IApplicationInterfaceParameterComments) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationInterfaceParameterComments)
        Overloads Sub Fill(ByVal Subsystem As String, ByVal InterfaceName As String, ByVal ParameterName As String)
    End Interface
End Namespace
