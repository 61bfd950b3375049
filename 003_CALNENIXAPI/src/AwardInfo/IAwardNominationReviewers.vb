' Declares the typed collection of IAwardNominationReviewer items over IBusinessObjectCollection,
' with indexed access, creation, add, remove and a Fill keyed by one Long id.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Business collection of IAwardNominationReviewer objects
	''' </summary>
	Public Interface IAwardNominationReviewers
		Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAwardNominationReviewer
        Function CreateNew() As IAwardNominationReviewer
        Function AddNew() As IAwardNominationReviewer
        Function Add(ByVal Item As IAwardNominationReviewer) As Integer
        Sub Remove(ByVal Item As IAwardNominationReviewer)
        ''' <summary>
        ''' The Fill parameter shares its name with
        ''' IAwardNominationReviewer.AwardNominationReviewerId.
        ''' </summary>
        Sub Fill(ByVal AwardNominationReviewerId As Long)

    End Interface

End Namespace
