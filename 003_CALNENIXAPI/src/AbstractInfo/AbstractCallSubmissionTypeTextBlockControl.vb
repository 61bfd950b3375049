' Declares one text block of a submission set up for a call submission type, and a collection of
' such blocks. A block has a type, an order number, a heading, a visibility code, instruction
' caption and text, and word and character limits. It also carries answer settings like those of
' IAbstractCallSubmissionTypeScoringControl. On top of these it has a default answer code and a
' flag named for transfer to the product description.
Imports CALNENIX.API.Core
Namespace AbstractInfo
Public Interface IAbstractCallSubmissionTypeTextBlockControl
Inherits CALNENIX.API.Core.IBusinessObject
		Property AbstractCallSubmissionTypeTextBlockControlId As Long
		Property OrganizationId As String
		Property OrganizationUnitId As String
		Property AbstractCallCode As String
		Property SubmissionTypeCode As String
		Property BlockTypeCode As CALNENIX.API.Core.ICode
		Property BlockTypeCodeString As String
		Property BlockSequence As Integer
		Property Heading As String
		Property VisibilityCode As CALNENIX.API.Core.ICode
		Property VisibilityCodeString As String
		''' <summary>
		''' MaxWordCount and MaxCharacterCount are separate Long limits. The interface states no
		''' relation or range between them, so enforcing either one is left to implementers.
		''' </summary>
		Property MaxWordCount As Long
		Property TransferToProductDescriptionFlag As Boolean
	ReadOnly Property AddedOn As DateTime
	ReadOnly Property AddedBy As String
	ReadOnly Property ChangedOn As DateTime
	ReadOnly Property ChangedBy As String
	ReadOnly Property ConcurrencyId As Long
		Property InstructionCaptionText As String
		Property InstructionText As String
		Property AnswerTypeCode As CALNENIX.API.Core.ICode
		Property AnswerTypeCodeString As String
		Property AnswerRequiredFlag As Boolean
		Property AllowCommentsFlag As Boolean
		Property ActiveFlag As Boolean
		Property MaxCharacterCount As Long
		Property TextBlockAnswerCode As CALNENIX.API.Core.ICode
		Property TextBlockAnswerCodeString As String
		Property AllowMultipleAnswerFlag As Boolean
	Property DefaultTextBlockAnswerCode As CALNENIX.API.Core.ICode
	Property DefaultTextBlockAnswerCodeString As String

	''' <summary>
	''' Read-only link back to the owning submission type.
	''' </summary>
	ReadOnly Property AbstractCallSubmissionTypeInfo As CALNENIX.API.AbstractInfo.IAbstractCallSubmissionType

End Interface
Public Interface IAbstractCallSubmissionTypeTextBlockControls
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(nIndex As Integer) As IAbstractCallSubmissionTypeTextBlockControl
	Function CreateNew() As IAbstractCallSubmissionTypeTextBlockControl
	Function AddNew() As IAbstractCallSubmissionTypeTextBlockControl
	Function Add(Item As IAbstractCallSubmissionTypeTextBlockControl) As Integer
	Sub Remove(Item As IAbstractCallSubmissionTypeTextBlockControl)
	Sub Fill(AbstractCallSubmissionTypeTextBlockControlId As Long)
End Interface
End Namespace
