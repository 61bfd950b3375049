' Declares the typed collection of IAwardNomineeCondition items over IBusinessObjectCollection,
' with indexed access, creation, add, remove and a Fill keyed by one Long id.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Business collection of IAwardNomineeCondition objects
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeConditions
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAwardNomineeCondition
        Function CreateNew() As IAwardNomineeCondition
        Function AddNew() As IAwardNomineeCondition
        Function Add(ByVal Item As IAwardNomineeCondition) As Integer
        Sub Remove(ByVal Item As IAwardNomineeCondition)
        ''' <summary>
        ''' The Fill parameter shares its name with IAwardNomineeCondition.AwardNomineeConditionId.
        ''' </summary>
        Sub Fill(ByVal AwardNomineeConditionId As Long)

    End Interface

End Namespace
