' Declares a user's favourite menu entries and their collection, keyed by UserId and MenuItem as
' passed to Fill. A favourite carries DisplaySeqn, Application and IconFile, the same display
' fields as ISecurityMenuItem, with UserId in place of the menu group id.
Imports CALNENIX.API.Core

Namespace SecurityInfo
Public Interface ISecurityMenuFavorites
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ISecurityMenuFavorite
    Function CreateNew() As ISecurityMenuFavorite
    Function AddNew() As ISecurityMenuFavorite
    Function Add(Item As ISecurityMenuFavorite) As Integer
    Sub Remove(Item As ISecurityMenuFavorite)
    Sub Fill(UserId As String, MenuItem As String)

End Interface

Public Interface ISecurityMenuFavorite
    Inherits IBusinessObject

    Property UserId() As String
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
