' Declares a scoring record that links an abstract submission and a reviewer to a scoring control,
' plus its typed collection. Each coded value is offered both as an ICode and as a String with the
' same stem, so callers can use either form. The related submission and control objects are
' reached through read-only Info properties.
Imports CALNENIX.API.Core

Namespace AbstractInfo
Public Interface IAbstractSubmissionScoring
    Inherits IBusinessObject

    Property AbstractSubmissionScoringId As Long
    Property AbstractSubmissionId As Long
    Property AbstractSubmissionReviewerId As Long
    Property AbstractCallSubmissionTypeScoringControlId As Long
    Property SubmissionScoringCriterionDescription As String
    Property ScoringAnswerSubcode As ICode
    Property ScoringAnswerSubcodeString As String
    Property Comments As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property AbstractSubmissionInfo As IAbstractSubmission
    ReadOnly Property AbstractCallSubmissionTypeScoringControlInfo As IAbstractCallSubmissionTypeScoringControl

    Property ScoringAnswerText As String
    Property ScoringCriterionCode As ICode
    Property ScoringCriterionCodeString As String
    ''' <summary>
    ''' Unlike the audit fields, this flag has a setter, so callers mark completion themselves
    ''' through the interface.
    ''' </summary>
    Property ScoringCompleteFlag As Boolean
    Property ScoringCode As ICode
    Property ScoringCodeString As String

End Interface


Public Interface IAbstractSubmissionScorings
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(nIndex As Integer) As IAbstractSubmissionScoring
    Function CreateNew() As IAbstractSubmissionScoring
    Function AddNew() As IAbstractSubmissionScoring
    Function Add(Item As IAbstractSubmissionScoring) As Integer
    Sub Remove(Item As IAbstractSubmissionScoring)
    Sub Fill(AbstractSubmissionScoringId As Long)
End Interface


End Namespace
