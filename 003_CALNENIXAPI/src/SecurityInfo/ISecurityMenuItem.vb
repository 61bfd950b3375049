' Declares menu entries and their collection. An entry is keyed by the Long SecurityMenuGroupId of
' its group plus a MenuItem string, matching Fill's two arguments, and names an Application, an
' IconFile and an Integer DisplaySeqn. This collection type is returned by
' ISecurityMenuGroup.Items and by ISecurityApplication.MenuItems.
Imports CALNENIX.API.Core

Namespace SecurityInfo

Public Interface ISecurityMenuItems
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityMenuItem
    Function CreateNew() As ISecurityMenuItem
    Function AddNew() As ISecurityMenuItem
    Function Add(Item As ISecurityMenuItem) As Integer
    Sub Remove(Item As ISecurityMenuItem)
    Sub Fill(SecurityMenuGroupId As Long, MenuItem As String)

End Interface

Public Interface ISecurityMenuItem
   Inherits IBusinessObject

    Property SecurityMenuGroupId() As Long
    Property MenuItem() As String
    Property DisplaySeqn() As Integer
    Property Application() As String
    Property IconFile() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

End Interface

End Namespace
