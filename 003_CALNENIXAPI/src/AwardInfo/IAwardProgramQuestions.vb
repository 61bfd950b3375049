' Typed collection of IAwardProgramQuestion items on IBusinessObjectCollection. It is indexed by
' Integer and filled by an Int64 AwardQuestionId.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardProgramQuestions "

    Public Interface IAwardProgramQuestions : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardProgramQuestion

        Shadows Function CreateNew() As IAwardProgramQuestion

        Shadows Function AddNew() As IAwardProgramQuestion

        Overloads Function Add(Item As IAwardProgramQuestion) As Integer

        Overloads Sub Remove(Item As IAwardProgramQuestion)

        Overloads Sub Fill(ByVal AwardQuestionId As Int64)

    End Interface

#End Region

End Namespace
