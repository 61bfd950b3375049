' One scoring question attached to an award review stage. It defines question and answer types,
' answer validation, a default answer subcode, a character limit, and flags for required answers,
' multiple responses and comments. Each coded field is exposed both as an ICode and as a String.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardProgramAwardScoringQuestion "

    Public Interface IAwardProgramAwardScoringQuestion : Inherits IBusinessObject

        Property AwardProgramAwardScoringQuestionId() As Int64

        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        Property AwardId() As Int64

        Property ReviewStageCode() As ICode

        Property ReviewStageCodeString() As String

        ''' <summary>
        ''' Int32 here, whereas IAwardProgramQuestion declares SortOrder as Int64.
        ''' </summary>
        Property SortOrder() As Int32

        Property QuestionTypeCode() As ICode

        Property QuestionTypeCodeString() As String

        Property Description() As String

        Property AnswerRequiredFlag() As Boolean

        Property AnswerTypeCode() As ICode

        Property AnswerTypeCodeString() As String

        Property AnswerValidationCode() As ICode

        Property AnswerValidationCodeString() As String

        Property DefaultAnswerSubcode() As ICode

        Property DefaultAnswerSubcodeString() As String

        ''' <summary>
        ''' Named MaxCharacterCount here but MaxCharactersCount on IAwardProgramQuestion, so code
        ''' shared between the two cannot rely on one member name.
        ''' </summary>
        Property MaxCharacterCount() As Int32

        Property AllowMultipleResponsesFlag() As Boolean

        Property AllowCommentsFlag() As Boolean

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As DateTime

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As DateTime

        ReadOnly Property ConcurrencyId() As Int64

        ''' <summary>
        ''' Ties the question to a review process row by Int64 id, alongside the ReviewStageCode it
        ''' also carries.
        ''' </summary>
        Property AwardProgramAwardReviewProcessId() As Int64

    End Interface

#End Region

End Namespace
