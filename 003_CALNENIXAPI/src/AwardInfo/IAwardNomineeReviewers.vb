' Typed collection of IAwardNomineeReviewer assignments built on IBusinessObjectCollection. Its
' indexer, creation, add, remove and Int64-keyed Fill all use the reviewer interface.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region
Namespace AwardInfo

#Region " IAwardNomineeReviewers "

    Public Interface IAwardNomineeReviewers
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardNomineeReviewer

        Shadows Function CreateNew() As IAwardNomineeReviewer

        Shadows Function AddNew() As IAwardNomineeReviewer

        Overloads Function Add(Item As IAwardNomineeReviewer) As Integer

        Overloads Sub Remove(Item As IAwardNomineeReviewer)

        Overloads Sub Fill(ByVal AwardNomineeReviewerId As Int64)

    End Interface

#End Region

End Namespace
