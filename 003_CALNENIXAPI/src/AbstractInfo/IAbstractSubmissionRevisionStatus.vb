' Declares a revision-status record for an abstract submission, tied to a customer by
' MasterCustomerId and SubCustomerId, and its typed collection, which Fill loads by RevisionId.
Namespace AbstractInfo
Public Interface IAbstractSubmissionRevisionStatus
    Inherits Core.IBusinessObject

    Property RevisionId As Long
    Property AbstractSubmissionId As Long
    Property MasterCustomerId As String
    Property SubCustomerId As Integer
    Property Comments As String
    ''' <summary>
    ''' Date is the Visual Basic alias for System.DateTime. The audit fields and ConcurrencyId have
    ''' no setters, so only the implementing class assigns them.
    ''' </summary>
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedOn As Date
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedBy As String
    ReadOnly Property ConcurrencyId As Long
    Property CurrentFlag As Boolean
    Property AdminFlag As Boolean

End Interface

Public Interface IAbstractSubmissionRevisionStatuses
    Inherits Core.IBusinessObjectCollection
    Default ReadOnly Property Item(nIndex As Integer) As IAbstractSubmissionRevisionStatus
    Function CreateNew() As IAbstractSubmissionRevisionStatus
    Function AddNew() As IAbstractSubmissionRevisionStatus
    Function Add(Item As IAbstractSubmissionRevisionStatus) As Integer
    Sub Remove(Item As IAbstractSubmissionRevisionStatus)
    Sub Fill(RevisionId As Long)
End Interface
End Namespace
