' Declares the contract for one reviewer's evaluation of an abstract submission against a
' criterion, and a typed collection of such evaluations. The item holds foreign keys to the
' submission, the reviewer record and an evaluation control. Read-only Info properties return
' those related objects. Each coded value appears twice: as an ICode and as a String property with
' the same stem. The collection narrows the base collection's members to this item type.
Imports CALNENIX.API.Core

Namespace AbstractInfo
Public Interface IAbstractSubmissionReviewerEvaluation
    Inherits IBusinessObject
    Property AbstractSubmissionReviewerEvaluationId As Long
    Property AbstractSubmissionId As Long
    Property AbstractSubmissionReviewerId As Long
    Property ReviewerMasterCustomerId As String
    Property ReviewerSubCustomerId As Integer
    Property AbstractCallSubmissionTypeReviewerEvaluationControlId As Long
    Property ReviewerEvaluationCriterionDescription As String
    Property ReviewerEvaluationCriterionCode As ICode
    Property ReviewerEvaluationCriterionCodeString As String
    Property ReviewerEvaluationScoreCode As ICode
    Property ReviewerEvaluationScoreCodeString As String
    Property EvaluatorMasterCustomerId As String
    Property EvaluatorSubCustomerId As Integer
    Property ReviewDate As DateTime
    Property Comments As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ConcurrencyId As Long
    ''' <summary>
    ''' These three Info properties have no setters; the writable link to each related record is the
    ''' matching Id property above.
    ''' </summary>
    ReadOnly Property AbstractSubmissionReviewerInfo As IAbstractSubmissionReviewer
    ReadOnly Property AbstractCallSubmissionTypeReviewerEvaluationControlInfo As IAbstractCallSubmissionTypeReviewerEvaluationControl
    ReadOnly Property AbstractSubmissionInfo As IAbstractSubmission
End Interface

Public Interface IAbstractSubmissionReviewerEvaluations
    Inherits IBusinessObjectCollection

    ''' <summary>
    ''' Because Item is the Default property, callers can index the collection directly, as
    ''' evaluations(0), without naming Item.
    ''' </summary>
    Default ReadOnly Property Item(nIndex As Integer) As IAbstractSubmissionReviewerEvaluation
    Function CreateNew() As IAbstractSubmissionReviewerEvaluation
    Function AddNew() As IAbstractSubmissionReviewerEvaluation
    Function Add(Item As IAbstractSubmissionReviewerEvaluation) As Integer
    Sub Remove(Item As IAbstractSubmissionReviewerEvaluation)
    Sub Fill(AbstractSubmissionReviewerEvaluationId As Long)
End Interface
End Namespace
