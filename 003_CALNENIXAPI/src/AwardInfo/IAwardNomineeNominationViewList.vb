' Declares the typed collection of IAwardNomineeNominationView items over
' IBusinessObjectCollection, with indexed access, creation, add, remove and a Fill keyed by a
' nominee id.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Business collection of IAwardNomineeNominationView objects
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeNominationViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAwardNomineeNominationView
        Function CreateNew() As IAwardNomineeNominationView
        Function AddNew() As IAwardNomineeNominationView
        Function Add(ByVal Item As IAwardNomineeNominationView) As Integer
        Sub Remove(ByVal Item As IAwardNomineeNominationView)
        ''' <summary>
        ''' Fill takes AwardNomineeId rather than a nomination id, which matches the name of the
        ''' view's AwardNomineeId property.
        ''' </summary>
        Sub Fill(ByVal AwardNomineeId As Long)

    End Interface

End Namespace
