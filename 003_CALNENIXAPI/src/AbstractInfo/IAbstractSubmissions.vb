' Declares the typed collection for abstract submissions, with a Default Item indexer and a Fill
' that takes one Long submission id.
Imports CALNENIX.API.Core

Namespace AbstractInfo
Public Interface IAbstractSubmissions
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(nIndex As Integer) As IAbstractSubmission
    Function CreateNew() As IAbstractSubmission
    Function AddNew() As IAbstractSubmission
    Function Add(Item As IAbstractSubmission) As Integer
    Sub Remove(Item As IAbstractSubmission)
    Sub Fill(AbstractSubmissionId As Long)
End Interface
End Namespace
