' One nomination question of an award. It has a question type, description, required flag, answer
' type and validation codes, a default answer subcode, a character limit and flags for multiple
' answers and comments, plus a read-only link back to the owning IAwardProgram.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardProgramQuestion "

    Public Interface IAwardProgramQuestion : Inherits IBusinessObject

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property AwardQuestionId As Int64

        Property AwardId As Int64

        ''' <summary>
        ''' Int64 here, while other entities in this namespace use Int32 for SortOrder.
        ''' </summary>
        Property SortOrder As Int64

        Property QuestionTypeCode As ICode

        Property QuestionTypeCodeString As String

        ''' <summary>
        ''' ReadOnly, beside the settable Description.
        ''' </summary>
        ReadOnly Property WebQuestionDescription As String

        Property Description As String

        Property ResponseRequiredFlag As Boolean

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As DateTime

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As DateTime

        ReadOnly Property ConcurrencyId As Int64

        ReadOnly Property AwardProgram As IAwardProgram

        Property AnswerTypeCode As ICode

        Property AnswerTypeCodeString As String

        Property AnswerValidationCode As ICode

        Property AnswerValidationCodeString As String

        Property DefaultAnswerSubcode As ICode

        Property DefaultAnswerSubcodeString As String

        Property MaxCharactersCount As Integer

        Property AllowMultipleAnswersFlag As Boolean

        Property AllowCommentsFlag As Boolean

        ''' <summary>
        ''' Read-only Boolean reported by the question.
        ''' </summary>
        ReadOnly Property IsValidationCodesRequired As Boolean

    End Interface

#End Region

End Namespace
