' Declares one scoring criterion for submissions under a call submission type, and a collection of
' such criteria. Besides the shared key strings and audit fields, it describes how the criterion
' is answered. That covers the answer type, an optional answer code, whether an answer is
' required, whether several answers or comments are allowed, a maximum character count and an
' active flag.
Imports CALNENIX.API.Core
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypeScoringControl
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractCallSubmissionTypeScoringControlId As Long
		Property OrganizationId As String
		Property OrganizationUnitId As String
		Property AbstractCallCode As String
		Property SubmissionTypeCode As String
		Property AnswerTypeCode As CALNENIX.API.Core.ICode
		Property AnswerTypeCodeString As String
		Property SubmissionScoringCriterionSequence As Integer
		Property SubmissionScoringCriterionDescription As String
		Property ScoringCriterionCode As CALNENIX.API.Core.ICode
		Property ScoringCriterionCodeString As String
		Property AllowCommentsFlag As Boolean
	Property Comments As String
	ReadOnly Property AddedOn As DateTime
	ReadOnly Property AddedBy As String
	ReadOnly Property ChangedOn As DateTime
	ReadOnly Property ChangedBy As String
	ReadOnly Property ConcurrencyId As Long
	Property ScoringAnswerCode As CALNENIX.API.Core.ICode
	Property ScoringAnswerCodeString As String
	Property AnswerRequiredFlag As Boolean
	Property ActiveFlag As Boolean
	Property MaxCharacterCount As Long
	''' <summary>
	''' Spelled AllowMultipleAnswersFlag here, while IAbstractCallSubmissionTypeTextBlockControl
	''' uses AllowMultipleAnswerFlag. Shared code cannot reach both through one property name.
	''' </summary>
	Property AllowMultipleAnswersFlag As Boolean

End Interface
Public Interface IAbstractCallSubmissionTypeScoringControls
Inherits CALNENIX.API.Core.IBusinessObjectCollection

Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionTypeScoringControl
Function CreateNew() As IAbstractCallSubmissionTypeScoringControl
Function AddNew() As IAbstractCallSubmissionTypeScoringControl
Function Add(Item As IAbstractCallSubmissionTypeScoringControl) As Integer
Sub Remove(Item As IAbstractCallSubmissionTypeScoringControl)
Sub Fill(AbstractCallSubmissionTypeScoringControlId As Long)
End Interface
End Namespace
