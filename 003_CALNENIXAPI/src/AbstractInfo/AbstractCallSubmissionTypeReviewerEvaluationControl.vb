' Declares one reviewer evaluation criterion configured for a call submission type, and a
' collection of such criteria. Each criterion is keyed by its own id and by the organization,
' unit, call and submission-type strings. It carries an order number, a free-text description, and
' a criterion code held both as an ICode and as a String.
Imports CALNENIX.API.Core
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypeReviewerEvaluationControl
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractCallSubmissionTypeReviewerEvaluationControlId As Long
		Property OrganizationId As String
		Property OrganizationUnitId As String
		Property AbstractCallCode As String
		Property SubmissionTypeCode As String
		Property ReviewerEvaluationCriterionSequence As Integer
		Property ReviewerEvaluationCriterionDescription As String
		Property ReviewerEvaluationCriterionCode As CALNENIX.API.Core.ICode
		Property ReviewerEvaluationCriterionCodeString As String
	Property Comments As String
	ReadOnly Property AddedOn As DateTime
	ReadOnly Property AddedBy As String
	ReadOnly Property ChangedOn As DateTime
	ReadOnly Property ChangedBy As String
	ReadOnly Property ConcurrencyId As Long

End Interface
Public Interface IAbstractCallSubmissionTypeReviewerEvaluationControls
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionTypeReviewerEvaluationControl
Function CreateNew() As IAbstractCallSubmissionTypeReviewerEvaluationControl
Function AddNew() As IAbstractCallSubmissionTypeReviewerEvaluationControl
Function Add(Item As IAbstractCallSubmissionTypeReviewerEvaluationControl) As Integer
Sub Remove(Item As IAbstractCallSubmissionTypeReviewerEvaluationControl)
''' <summary>
''' Keyed by the single control id rather than by the call and submission-type strings.
''' </summary>
Sub Fill(AbstractCallSubmissionTypeReviewerEvaluationControlId As Long)
End Interface
End Namespace
