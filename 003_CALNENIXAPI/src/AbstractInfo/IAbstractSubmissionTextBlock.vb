' Declares one text block of an abstract submission, ordered by BlockSequence and tied to a
' text-block control, with its typed collection. A block can hold a heading with free text and a
' WordCount, a coded answer, or a date answer, each through its own properties.
' AnswerConsolidatedValue is read-only, so it can be read but never assigned through this
' contract.
Imports CALNENIX.API.Core

Namespace AbstractInfo
Public Interface IAbstractSubmissionTextBlock
    Inherits IBusinessObject
    Property AbstractSubmissionTextBlockId As Long
    Property AbstractSubmissionId As Long
    Property AbstractCallSubmissionTypeTextBlockControlId As Long
    Property BlockTypeCode As ICode
    Property BlockTypeCodeString As String
    Property BlockSequence As Integer
    Property Heading As String
    Property BlockText As String
    ''' <summary>
    ''' WordCount has its own setter next to BlockText, and this contract does not tie the two
    ''' values together.
    ''' </summary>
    Property WordCount As Long
    Property IncludeInProductDescriptionFlag As Boolean
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property AbstractCallSubmissionTypeTextBlockControlInfo As IAbstractCallSubmissionTypeTextBlockControl
    ReadOnly Property AbstractSubmissionInfo As IAbstractSubmission
    Property BlockAnswerSubcode As ICode
    Property BlockAnswerSubcodeString As String
    Property BlockAnswerDate As Date
    Property TextBlockCode As ICode
    Property TextBlockCodeString As String
    Property Comments As String
    ReadOnly Property AnswerConsolidatedValue As String
End Interface

Public Interface IAbstractSubmissionTextBlocks
    Inherits Core.IBusinessObjectCollection
    Default ReadOnly Property Item(nIndex As Integer) As IAbstractSubmissionTextBlock
    Function CreateNew() As IAbstractSubmissionTextBlock
    Function AddNew() As IAbstractSubmissionTextBlock
    Function Add(Item As IAbstractSubmissionTextBlock) As Integer
    Sub Remove(Item As IAbstractSubmissionTextBlock)
    Sub Fill(AbstractSubmissionTextBlockId As Long)
End Interface
End Namespace
