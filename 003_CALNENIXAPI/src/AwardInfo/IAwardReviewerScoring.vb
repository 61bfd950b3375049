' One reviewer's answer to one scoring question for one nominee. It is keyed by award, question,
' nominee, nominee-reviewer and reviewer ids, and holds answer text, subcode, date, comments and
' an Integer score. Read-only links reach the nominee and the question. CalculateScore returns a
' single Integer, and GetScores returns an Integer array.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardReviewerScoring "

    Public Interface IAwardReviewerScoring : Inherits IBusinessObject

        Property AwardReviewerScoringId() As Int64

        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        Property AwardId() As Int64

        Property AwardProgramAwardScoringQuestionId() As Int64

        Property AwardNomineeId() As Int64
        ''' <summary>
        ''' Ties the answer to an IAwardNomineeReviewer row; AwardReviewerId below links to the
        ''' program-level reviewer.
        ''' </summary>
        Property AwardNomineeReviewerId() As Int64

        Property AwardReviewerId() As Int64

        Property ReviewStageCode() As ICode

        Property ReviewStageCodeString() As String

        Property ScoringAnswerText() As String

        ''' <summary>
        ''' A plain String, not an ICode/String pair like the other coded fields here.
        ''' </summary>
        Property ScoringAnswerSubcode() As String

        Property ScoringAnswerDate() As DateTime

        Property ScoringComments() As String

        ''' <summary>
        ''' Integer, while the nominee reviewer's aggregate scores are Decimal or Double.
        ''' </summary>
        Property Score() As Integer

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As DateTime

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As DateTime

        ReadOnly Property ConcurrencyId() As Int64

        ReadOnly Property Nominee() As IAwardNominee

        ReadOnly Property ReviewerQuestion() As IAwardProgramAwardScoringQuestion

        ''' <summary>
        ''' ReadOnly Boolean the scoring item reports about itself.
        ''' </summary>
        ReadOnly Property UseScoreInCalculation() As Boolean

        Function CalculateScore() As Integer

        ''' <summary>
        ''' Returns an Integer array, unlike CalculateScore's single Integer.
        ''' </summary>
        Function GetScores() As Integer()

    End Interface

#End Region

End Namespace
