' Declares the typed collection of IAwardNomineeDocument items over IBusinessObjectCollection,
' with indexed access, creation, add, remove and a Fill keyed by one Long id.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Business collection of IAwardNomineeDocument objects
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeDocuments
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAwardNomineeDocument
        Function CreateNew() As IAwardNomineeDocument
        Function AddNew() As IAwardNomineeDocument
        Function Add(ByVal Item As IAwardNomineeDocument) As Integer
        Sub Remove(ByVal Item As IAwardNomineeDocument)
        ''' <summary>
        ''' The Fill parameter shares its name with IAwardNomineeDocument.AwardNomineeDocumentId.
        ''' </summary>
        Sub Fill(ByVal AwardNomineeDocumentId As Long)

    End Interface

End Namespace
