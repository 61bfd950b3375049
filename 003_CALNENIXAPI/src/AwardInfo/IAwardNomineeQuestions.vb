' Declares the typed collection of IAwardNomineeQuestion items over IBusinessObjectCollection,
' with indexed access, creation, add, remove and a Fill keyed by one Long id.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Business collection of IAwardNomineeQuestion objects
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeQuestions
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAwardNomineeQuestion
        Function CreateNew() As IAwardNomineeQuestion
        Function AddNew() As IAwardNomineeQuestion
        Function Add(ByVal Item As IAwardNomineeQuestion) As Integer
        Sub Remove(ByVal Item As IAwardNomineeQuestion)
        ''' <summary>
        ''' Fill takes AwardNomineeResponseId, a property name on IAwardNomineeQuestion, rather than
        ''' a question id.
        ''' </summary>
        Sub Fill(ByVal AwardNomineeResponseId As Long)

    End Interface

End Namespace
