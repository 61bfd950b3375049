' Typed collection of IRoleBasedSecurityGroup items, whose Fill takes a single GroupId String that
' matches the item's GroupId property.
Imports CALNENIX.API.Core
Namespace RoleBasedSecurityInfo
Public Interface IRoleBasedSecurityGroups
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    ''' <summary>
    ''' Default lets groups(i) stand for groups.Item(i).
    ''' </summary>
    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityGroup
    Function CreateNew() As IRoleBasedSecurityGroup
    Function AddNew() As IRoleBasedSecurityGroup
    Function Add(ByVal Item As IRoleBasedSecurityGroup) As Integer
    Sub Remove(ByVal Item As IRoleBasedSecurityGroup)
    Sub Fill(ByVal GroupId As String)

End Interface
End Namespace
