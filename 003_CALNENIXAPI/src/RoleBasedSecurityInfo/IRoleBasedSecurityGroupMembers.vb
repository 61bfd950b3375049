' Typed collection of IRoleBasedSecurityGroupMember items, reached from
' IRoleBasedSecurityGroup.Members.
Imports CALNENIX.API.Core
Namespace RoleBasedSecurityInfo
Public Interface IRoleBasedSecurityGroupMembers
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IRoleBasedSecurityGroupMember
    Function CreateNew() As IRoleBasedSecurityGroupMember
    Function AddNew() As IRoleBasedSecurityGroupMember
    Function Add(ByVal Item As IRoleBasedSecurityGroupMember) As Integer
    Sub Remove(ByVal Item As IRoleBasedSecurityGroupMember)
    ''' <summary>
    ''' Fill takes the member's UniqueId, not its GroupId or its UserId.
    ''' </summary>
    Sub Fill(ByVal UniqueId As String)

End Interface
End Namespace
