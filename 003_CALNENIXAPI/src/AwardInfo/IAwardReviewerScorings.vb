' Typed collection of IAwardReviewerScoring answers over IBusinessObjectCollection. Indexing,
' creation, add, remove and Int64-keyed Fill use the scoring interface.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardReviewerScorings "

    Public Interface IAwardReviewerScorings : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardReviewerScoring

        Shadows Function CreateNew() As IAwardReviewerScoring

        Shadows Function AddNew() As IAwardReviewerScoring

        Overloads Function Add(Item As IAwardReviewerScoring) As Integer

        Overloads Sub Remove(Item As IAwardReviewerScoring)

        Overloads Sub Fill(ByVal AwardReviewerScoringId As Int64)

    End Interface

#End Region

End Namespace
