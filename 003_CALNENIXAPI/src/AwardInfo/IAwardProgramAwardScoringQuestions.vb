' Typed collection of IAwardProgramAwardScoringQuestion items over IBusinessObjectCollection. It
' re-declares indexing, creation, add, remove and Fill by an Int64 id for the scoring-question
' type.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardProgramAwardScoringQuestions "

    Public Interface IAwardProgramAwardScoringQuestions : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardProgramAwardScoringQuestion

        Shadows Function CreateNew() As IAwardProgramAwardScoringQuestion

        Shadows Function AddNew() As IAwardProgramAwardScoringQuestion

        Overloads Function Add(Item As IAwardProgramAwardScoringQuestion) As Integer

        Overloads Sub Remove(Item As IAwardProgramAwardScoringQuestion)

        Overloads Sub Fill(ByVal AwardProgramAwardScoringQuestionId As Int64)

    End Interface

#End Region

End Namespace
