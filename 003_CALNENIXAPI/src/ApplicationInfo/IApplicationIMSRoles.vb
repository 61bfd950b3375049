' Declares a typed collection of IMS role objects. Besides the usual typed Item, CreateNew,
' AddNew, Add, Remove and Fill members, it adds Move for reordering and GetRolesFromServer, which
' returns a String rather than a collection.
Namespace ApplicationInfo
    ''' <Summary>
    ''' Represents a collection of IApplicationIMSRole(s).
    ''' </Summary>
    Public Interface IApplicationIMSRoles
        Inherits Core.IBusinessObjectCollection
        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationIMSRole
        Overloads Function CreateNew() As IApplicationIMSRole
        Overloads Function AddNew() As IApplicationIMSRole
        Overloads Function Add(ByVal Item As IApplicationIMSRole) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationIMSRole)
        Overloads Sub Fill(ByVal IMSRole As String)
        ''' <summary>
        ''' Move names the role by its IMSRole key rather than by index or object, with DirectionUp
        ''' choosing the direction and ActiveOnly as a second flag.
        ''' </summary>
        Overloads Sub Move(ByVal IMSRole As String, ByVal DirectionUp As Boolean, ByVal ActiveOnly As Boolean)
        Overloads Function GetRolesFromServer() As String

    End Interface
End Namespace
