' Declares the typed collection of IAwardNomineeNomination items over IBusinessObjectCollection,
' with indexed access, creation, add, remove and a Fill keyed by one Long id. It also declares
' SetDeletableFiles, which takes an actual file name and an upload subfolder.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Business collection of IAwardNomineeNomination objects
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeNominations
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAwardNomineeNomination
        Function CreateNew() As IAwardNomineeNomination
        Function AddNew() As IAwardNomineeNomination
        Function Add(ByVal Item As IAwardNomineeNomination) As Integer
        Sub Remove(ByVal Item As IAwardNomineeNomination)
        ''' <summary>
        ''' The Fill parameter shares its name with
        ''' IAwardNomineeNomination.AwardNomineeNominationId. SetDeletableFiles below takes two
        ''' Strings named like ActualFileName and UploadSubFolder on IAwardNomineeDocument.
        ''' </summary>
        Sub Fill(ByVal AwardNomineeNominationId As Long)
        ''' <summary>
        ''' SetDeletableFiles
        ''' </summary>
        ''' <param name="ActualFileName"></param>
        ''' <param name="UploadSubFolder"></param>
        ''' <remarks>
        ''' SetDeletableFiles</remarks>
        Sub SetDeletableFiles(ActualFileName As String, UploadSubFolder As String)
    End Interface

End Namespace
