' Typed collection of IAwardProgramReviewer items over IBusinessObjectCollection, filled by an
' Int64 AwardReviewerId.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardProgramReviewers "

    Public Interface IAwardProgramReviewers : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardProgramReviewer

        Shadows Function CreateNew() As IAwardProgramReviewer

        Shadows Function AddNew() As IAwardProgramReviewer

        Overloads Function Add(Item As IAwardProgramReviewer) As Integer

        Overloads Sub Remove(Item As IAwardProgramReviewer)

        Overloads Sub Fill(ByVal AwardReviewerId As Int64)

    End Interface

#End Region

End Namespace
