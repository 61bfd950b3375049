' Declares menu groups and their collection. Fill takes a single Long SecurityMenuGroupId,
' matching the group's id property. Each group exposes two read-only collections: its access
' entries, which name user groups, and its menu items, which name applications.
Imports CALNENIX.API.Core

Namespace SecurityInfo
Public Interface ISecurityMenuGroups
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityMenuGroup
    Function CreateNew() As ISecurityMenuGroup
    Function AddNew() As ISecurityMenuGroup
    Function Add(Item As ISecurityMenuGroup) As Integer
    Sub Remove(Item As ISecurityMenuGroup)
    Sub Fill(SecurityMenuGroupId As Long)

End Interface

Public Interface ISecurityMenuGroup
    Inherits IBusinessObject

    Property SecurityMenuGroupId() As Long
    Property MenuGroup() As String
    Property DisplaySeqn() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property Accesss() As ISecurityMenuGroupAccesss
    ReadOnly Property Items() As ISecurityMenuItems
End Interface

End Namespace
