' Declares which user group may reach which menu group, and the collection of such entries. An
' entry pairs a user group's OrganizationId, OrganizationUnitId and UserGroup with a
' SecurityMenuGroupId, the same four values Fill takes, and stores an Integer AccessPrivilege.
' This collection type is returned both by ISecurityMenuGroup.Accesss and by
' ISecurityUserGroup.MenuGroupAccesss.
Imports CALNENIX.API.Core

Namespace SecurityInfo
Public Interface ISecurityMenuGroupAccesss
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityMenuGroupAccess
    Function CreateNew() As ISecurityMenuGroupAccess
    Function AddNew() As ISecurityMenuGroupAccess
    Function Add(Item As ISecurityMenuGroupAccess) As Integer
    Sub Remove(Item As ISecurityMenuGroupAccess)
    Sub Fill(OrganizationId As String, OrganizationUnitId As String, UserGroup As String, SecurityMenuGroupId As Long)

End Interface

Public Interface ISecurityMenuGroupAccess
    Inherits IBusinessObject

    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property UserGroup() As String
    Property SecurityMenuGroupId() As Long
    Property AccessPrivilege() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

End Interface

End Namespace
