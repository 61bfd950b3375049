' Typed collection of IAwardProgramCondition items on IBusinessObjectCollection. Indexing,
' creation, add, remove and Int64-keyed Fill all use the condition interface.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo

#Region " IAwardProgramConditions "

    Public Interface IAwardProgramConditions : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardProgramCondition

        Shadows Function CreateNew() As IAwardProgramCondition

        Shadows Function AddNew() As IAwardProgramCondition

        Overloads Function Add(Item As IAwardProgramCondition) As Integer

        Overloads Sub Remove(Item As IAwardProgramCondition)

        Overloads Sub Fill(ByVal AwardConditionId As Int64)

    End Interface

#End Region

End Namespace
