' Flattened, read-mostly row that combines nominee, award, reviewer and review-process fields for
' one nominee-reviewer assignment. ReviewerInfo leads to the full IAwardNomineeReviewer.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region
Namespace AwardInfo

#Region " IAwardNomineeReviewerView "

    Public Interface IAwardNomineeReviewerView
        Inherits IBusinessObject

        ''' <summary>
        ''' NomineeReviewerId, NomineeId, AwardId, ReviewProcessId and AwardReviewerId are Int64
        ''' keys, while customers use String/Integer pairs.
        ''' </summary>
        ReadOnly Property NomineeReviewerId As Int64

        ReadOnly Property ReviewStageCode As ICode

        ReadOnly Property ReviewStageCodeString As String

        ReadOnly Property ReviewDueDate As DateTime

        ReadOnly Property NomineeId As Int64

        ReadOnly Property NomineeMasterCustomerId As String

        ReadOnly Property NomineeSubCustomerId As Integer

        ReadOnly Property NomineeLabelName As String

        ReadOnly Property AwardId As Int64

        ReadOnly Property AwardName As String

        ReadOnly Property AwardReviewerInstructions As String

        ReadOnly Property AwardUsePointOfContactFlag As Boolean

        ReadOnly Property ReviewProcessId As Int64

        ReadOnly Property ReviewStatusCode As ICode

        ReadOnly Property ReviewStatusCodeString As String

        ReadOnly Property ReviewerMasterCustomerId As String

        ReadOnly Property ReviewerSubCustomerId As Integer

        ReadOnly Property AwardReviewerId As Int64

        ''' <summary>
        ''' Decimal, the same type as AverageScore on IAwardNomineeReviewer.
        ''' </summary>
        ReadOnly Property ReviewAverageScore As Decimal

        ReadOnly Property ReviewerInfo As IAwardNomineeReviewer

        ''' <summary>
        ''' The only settable member of this view; its sibling AwardAttachmentsRequiredFlag is
        ''' ReadOnly.
        ''' </summary>
        Property AwardQuestionsRequiredFlag As Boolean

        ReadOnly Property AwardAttachmentsRequiredFlag As Boolean

        ReadOnly Property ReviewProcessBeginDate As DateTime

        ReadOnly Property ReviewProcessEndDate As DateTime

    End Interface

#End Region

End Namespace
