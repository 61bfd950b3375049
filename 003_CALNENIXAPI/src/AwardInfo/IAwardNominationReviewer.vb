' Declares a record linking a nominee reviewer to a nomination, with a marked-as-read flag, audit
' fields and a concurrency id.
Option Explicit On
Option Strict On

Namespace AwardInfo

	''' <summary>
	''' Interface definition For IAwardNominationReviewer
	''' </summary>
	Public Interface IAwardNominationReviewer
        Inherits CALNENIX.API.Core.IBusinessObject

        Property AwardNomineeReviewerId() As Long
        Property AwardNomineeNominationId() As Long
        Property MarkedAsReadFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ''' <summary>
        ''' ConcurrencyId is declared as Integer here, not Long as on the other award interfaces in
        ''' this set that declare it.
        ''' </summary>
        ReadOnly Property ConcurrencyId As Integer

        Property AwardNominationReviewerId As Long
    End Interface


End Namespace
