' Declares a nominee's response to an award nomination question within one nomination. It holds
' the response text, date, subcode and comment, audit fields, and read-only links to the question
' description and the program question.
Option Explicit On
Option Strict On

Namespace AwardInfo

	''' <summary>
	''' Interface definition For IAwardNomineeQuestion
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeQuestion
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property AwardNomineeResponseId As Long
        Property AwardId() As Long
        Property AwardNominationQuestionId() As Long
        Property AwardNomineeNominationId() As Long
        Property Response() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Other Properties
        ReadOnly Property QuestionDescription() As String
        ReadOnly Property QuestionInfo() As IAwardProgramQuestion
        Property SortOrder() As Integer
        Property ResponseDate() As Date
        Property ResponseSubcode() As String
        Property ResponseComment() As String
        ''' <summary>
        ''' IsLastRecord and IsOnlyOneAnswerExists are read-only Booleans, so code using this
        ''' interface can test them but not set them.
        ''' </summary>
        ReadOnly Property IsLastRecord() As Boolean
		ReadOnly Property IsOnlyOneAnswerExists() As Boolean

	End Interface

End Namespace
