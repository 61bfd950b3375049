' Declares the typed collection of IAwardNominationReviewerView items over
' IBusinessObjectCollection, with indexed access, creation, add, remove and a Fill keyed by
' nominee reviewer id and nomination id.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Business collection of IAwardNominationReviewerView objects
	''' </summary>
	Public Interface IAwardNominationReviewerViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAwardNominationReviewerView
        Function CreateNew() As IAwardNominationReviewerView
        Function AddNew() As IAwardNominationReviewerView
        Function Add(ByVal Item As IAwardNominationReviewerView) As Integer
        Sub Remove(ByVal Item As IAwardNominationReviewerView)
        ''' <summary>
        ''' Both Fill keys are Long, the same type as NomineeReviewerId and NominationId on the
        ''' view.
        ''' </summary>
        Sub Fill(ByVal NomineeReviewerId As Long, ByVal NominationId As Long)

    End Interface

End Namespace
