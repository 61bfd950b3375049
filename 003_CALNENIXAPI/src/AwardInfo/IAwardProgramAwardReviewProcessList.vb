' Typed collection of IAwardProgramAwardReviewProcess stages over IBusinessObjectCollection. The
' indexer, CreateNew, AddNew, Add, Remove and Int64-keyed Fill are re-declared for the stage type.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardProgramAwardReviewProcessList "

    Public Interface IAwardProgramAwardReviewProcessList : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardProgramAwardReviewProcess

        Shadows Function CreateNew() As IAwardProgramAwardReviewProcess

        Shadows Function AddNew() As IAwardProgramAwardReviewProcess

        Overloads Function Add(Item As IAwardProgramAwardReviewProcess) As Integer

        Overloads Sub Remove(Item As IAwardProgramAwardReviewProcess)

        Overloads Sub Fill(ByVal AwardProgramAwardReviewProcessId As Int64)

    End Interface

#End Region

End Namespace
