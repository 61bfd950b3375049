' Typed collection of IAwardNomineeReviewerView rows over IBusinessObjectCollection. Shadows and
' Overloads re-declare the base members with the view type, and Fill takes an Int64 id.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region
Namespace AwardInfo

#Region " IAwardNomineeReviewerViewList "

    Public Interface IAwardNomineeReviewerViewList
        Inherits IBusinessObjectCollection

        ''' <summary>
        ''' Shadows hides the base indexer by name; an index returns IAwardNomineeReviewerView
        ''' without a cast.
        ''' </summary>
        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardNomineeReviewerView

        Shadows Function CreateNew() As IAwardNomineeReviewerView

        Shadows Function AddNew() As IAwardNomineeReviewerView

        Overloads Function Add(Item As IAwardNomineeReviewerView) As Integer

        Overloads Sub Remove(Item As IAwardNomineeReviewerView)

        Overloads Sub Fill(ByVal NomineeReviewerId As Int64)

    End Interface

#End Region

End Namespace
