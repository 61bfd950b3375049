' Describes one reviewer's assignment to one nominee of an award, tying together award, nominee
' and program-level reviewer through Int64 keys. Beside the stored fields it offers read-only
' navigation to the reviewer customer, the review process, the nominee, the scoring answers and
' the scoring questions, plus three score calculations. Audit fields and ConcurrencyId are
' ReadOnly, so callers of this contract can read them but not assign them.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace AwardInfo

#Region "IAwardNomineeReviewer"

    Public Interface IAwardNomineeReviewer
        Inherits IBusinessObject

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property AwardNomineeReviewerId As Int64

        Property AwardId As Int64

        Property AwardNomineeId As Int64

        Property AwardReviewerId As Int64

        ''' <summary>
        ''' Review status and stage each appear twice, as an ICode object and as a plain String.
        ''' </summary>
        Property ReviewStatusCode As ICode

        Property ReviewStatusCodeString As String

        Property ReviewStageCode As ICode

        Property ReviewStageCodeString As String

        Property AssignedDate As DateTime

        Property ReviewDate As DateTime

        Property Score As Integer

        ''' <summary>
        ''' AverageScore and MedianScore are Decimal, while the Calculate functions below return
        ''' Double.
        ''' </summary>
        Property AverageScore As Decimal

        Property MedianScore As Decimal

        Property ReviewDueDate As DateTime

        Property Comments As String

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As DateTime

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As DateTime

        ReadOnly Property ConcurrencyId As Int64

        ''' <summary>
        ''' The reviewer is keyed by a String master id plus an Int32 sub id; Reviewer itself is
        ''' ReadOnly, so only this pair is settable here.
        ''' </summary>
        Property MasterCustomerId As String

        Property SubCustomerId As Int32

        ReadOnly Property Reviewer As ICustomer

        ReadOnly Property ReviewerLastFirstName As String

        ReadOnly Property ReviewerLabelName As String

        ReadOnly Property Employer As String

        ReadOnly Property AwardReviewProcess As IAwardProgramAwardReviewProcess

        ReadOnly Property ViewDetails As String

        ReadOnly Property FormattedReviewerScoring As String

        ReadOnly Property ReviewerScorings As IAwardReviewerScorings

        ReadOnly Property ReviewerQuestions As IAwardProgramAwardScoringQuestions

        ReadOnly Property RequiredResponsesProvidedFlag As Boolean
        ReadOnly Property AwardNomineeInfo As IAwardNominee

        ReadOnly Property NominationReviewers() As IAwardNominationReviewers

        ReadOnly Property EmployerMasterCustomerId As String

        ReadOnly Property EmployerSubCustomerId As Integer

        ''' <summary>
        ''' Returns Double, so storing the result in the Decimal AverageScore needs an explicit
        ''' conversion under Option Strict.
        ''' </summary>
        Function CalculateAverageScore() As Double

        Function CalculateMedianScore() As Double

        Function CalculateTotalScore() As Double

    End Interface

#End Region

End Namespace
