' Typed collection of IAwardProgramRecognition items over IBusinessObjectCollection. Its members
' are re-declared with Shadows and Overloads for the recognition type.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardProgramRecognitions "

    Public Interface IAwardProgramRecognitions : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardProgramRecognition

        Shadows Function CreateNew() As IAwardProgramRecognition

        Shadows Function AddNew() As IAwardProgramRecognition

        Overloads Function Add(Item As IAwardProgramRecognition) As Integer

        Overloads Sub Remove(Item As IAwardProgramRecognition)

        Overloads Sub Fill(ByVal AwardRecognitionId As Int64)

    End Interface

#End Region

End Namespace
