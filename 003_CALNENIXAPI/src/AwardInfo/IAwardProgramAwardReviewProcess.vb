' One review stage of an award: stage code, sort order, date window, reviewer type and approval
' codes, default review days and whether scoring questions apply. Read-only links reach its
' reviewers, owning award, first reviewer and scoring questions. IsReviewerExists takes a customer
' key pair and answers with a Boolean.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardProgramAwardReviewProcess "

    Public Interface IAwardProgramAwardReviewProcess : Inherits IBusinessObject

        Property AwardProgramAwardReviewProcessId() As Int64

        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        Property AwardId() As Int64

        Property ReviewStageCode() As ICode

        Property ReviewStageCodeString() As String

        ''' <summary>
        ''' Integer sort key that orders stages within an award.
        ''' </summary>
        Property SortOrder() As Integer

        Property BeginDate() As DateTime

        Property EndDate() As DateTime

        Property ReviewerTypeCode() As ICode

        Property ReviewerTypeCodeString() As String

        Property ReviewerApprovedForCode() As ICode

        Property ReviewerApprovedForCodeString() As String

        ''' <summary>
        ''' A count of days held as Integer; IAwardNomineeReviewer carries its own DateTime
        ''' ReviewDueDate.
        ''' </summary>
        Property DefaultDaysToReview() As Integer

        Property UseScoringQuestionsFlag() As Boolean

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As DateTime

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As DateTime

        ReadOnly Property ConcurrencyId() As Int64

        ReadOnly Property Reviewers() As IAwardProgramReviewers

        ReadOnly Property AwardInfo() As IAwardProgram

        ''' <summary>
        ''' A single IAwardProgramReviewer, separate from the Reviewers collection above.
        ''' </summary>
        ReadOnly Property FirstReviewer() As IAwardProgramReviewer

        ReadOnly Property ReviewerQuestions() As IAwardProgramAwardScoringQuestions

        ''' <summary>
        ''' Takes the reviewer as a String master id and Int32 sub id, not an IAwardProgramReviewer.
        ''' </summary>
        Function IsReviewerExists(ByVal MasterCustomerId As String, ByVal SubCustomerId As Int32) As Boolean

    End Interface

#End Region

End Namespace
