' Declares user-to-group memberships and their collection. A membership holds OrganizationId,
' OrganizationUnitId, UserId and UserGroup, all read-write, and Fill takes those same four strings
' in that order. Both ISecurityUser and ISecurityUserGroup return this collection type from their
' GroupMembers property.
Imports CALNENIX.API.Core

Namespace SecurityInfo

Public Interface ISecurityGroupMembers
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityGroupMember
    Function CreateNew() As ISecurityGroupMember
    Function AddNew() As ISecurityGroupMember
    Function Add(Item As ISecurityGroupMember) As Integer
    Sub Remove(Item As ISecurityGroupMember)
    Sub Fill(OrganizationId As String, OrganizationUnitId As String, UserId As String, UserGroup As String)

End Interface

Public Interface ISecurityGroupMember
   Inherits IBusinessObject

    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property UserId() As String
    Property UserGroup() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

End Interface

End Namespace
