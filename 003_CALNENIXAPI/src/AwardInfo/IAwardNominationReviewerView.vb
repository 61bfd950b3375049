' Declares a view row that joins a nominee reviewer to a nomination, with the nominator's
' last-first name, the read flag, award and nominee ids, and the nomination date.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Interface definition For IAwardNominationReviewerView
	''' </summary>
	Public Interface IAwardNominationReviewerView
		Inherits CALNENIX.API.Core.IBusinessObject

        ReadOnly Property NomineeReviewerId() As Long
        ReadOnly Property NominationId() As Long
        ReadOnly Property NominatorLastFirstName() As String
        ReadOnly Property NominationMarkedAsReadFlag() As Boolean
        ReadOnly Property AwardId() As Long
        ''' <summary>
        ''' NominationReviewerId is the only settable member here.
        ''' </summary>
        Property NominationReviewerId() As Long
        ReadOnly Property NomineeId() As Long
        ReadOnly Property NominationDate As Date

    End Interface

End Namespace
