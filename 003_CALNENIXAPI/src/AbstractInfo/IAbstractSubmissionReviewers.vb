' Declares a collection contract for abstract submission reviewer objects, narrowed to
' IAbstractSubmissionReviewer, with Fill taking a single Long reviewer id.
Namespace AbstractInfo
Public Interface IAbstractSubmissionReviewers
    Inherits Core.IBusinessObjectCollection

    Default ReadOnly Property Item(nIndex As Integer) As IAbstractSubmissionReviewer
    Function CreateNew() As IAbstractSubmissionReviewer
    Function AddNew() As IAbstractSubmissionReviewer
    Function Add(Item As IAbstractSubmissionReviewer) As Integer
    Sub Remove(Item As IAbstractSubmissionReviewer)
    Sub Fill(AbstractSubmissionReviewerId As Long)
End Interface
End Namespace
