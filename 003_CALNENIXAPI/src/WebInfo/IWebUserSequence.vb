' Contract for a sequence entry of a web user, keyed by UserId, UserIdNum and Sequence, the same
' three values that IWebUserSequences.Fill takes. Entries are reached through IWebUser.Sequences.
Imports CALNENIX.API.Core
Imports System


Namespace WebInfo

' <summary>
' Provides interface for a business object.
' </summary>
Public Interface IWebUserSequence
    Inherits IBusinessObject

    Property UserId() As String
    Property UserIdNum() As Long
    Property Sequence() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

End Interface
End Namespace
