' One reviewer registered for an award and a review stage. The reviewer is keyed by a customer
' String/Int32 pair with status and stage codes. Read-only members expose the ICustomer, contact
' details, name formats, employer, the review process and the owning award.
#Region " Imports "

Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

#End Region

Namespace AwardInfo
#Region " IAwardProgramReviewer "

    Public Interface IAwardProgramReviewer : Inherits IBusinessObject

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property AwardReviewerId As Int64

        Property AwardId As Int64

        ''' <summary>
        ''' Customer key pair; the read-only Reviewer, email, phone and name members are all exposed
        ''' next to it.
        ''' </summary>
        Property MasterCustomerId As String

        Property SubCustomerId As Int32

        Property ReviewerStatusCode As ICode

        Property ReviewerStatusCodeString As String

        Property ReviewStageCode As ICode

        Property ReviewStageCodeString As String

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As DateTime

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As DateTime

        ReadOnly Property ConcurrencyId As Int64

        ReadOnly Property Reviewer As ICustomer

        ReadOnly Property ReviewerPrimaryEmail As String

        ReadOnly Property ReviewerPrimaryPhone As String

        ReadOnly Property ReviewerLastFirstName As String

        ReadOnly Property ReviewerLabelName As String

        ''' <summary>
        ''' Settable Int64 link to a review process, held alongside the ReviewStageCode pair above.
        ''' </summary>
        Property AwardProgramAwardReviewProcessId As Int64

        ReadOnly Property ReviewProcessInfo As IAwardProgramAwardReviewProcess

        ReadOnly Property AwardInfo As IAwardProgram

        ReadOnly Property PrimaryEmployerName As String

    End Interface

#End Region

End Namespace
