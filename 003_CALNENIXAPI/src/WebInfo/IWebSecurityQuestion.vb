' Security question record whose id, text and active flag are settable; audit and concurrency
' members are read-only.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebSecurityQuestion
    Inherits IBusinessObject

#Region " Properties "
    Property QuestionId() As Long
    Property Question() As String
    Property ActiveFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ''' <summary>
    ''' ChangedOn is typed String here, while AddedOn is a Date.
    ''' </summary>
    ReadOnly Property ChangedOn() As String
    ReadOnly Property ConcurrencyId() As Long
#End Region

End Interface

End Namespace
