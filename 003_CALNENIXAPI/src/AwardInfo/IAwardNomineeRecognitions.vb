' Typed collection contract for IAwardNomineeRecognition items, layered on
' IBusinessObjectCollection. Its indexer, CreateNew, AddNew, Add, Remove and Fill all work with
' the element interface, so callers need no casts from the untyped base.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardNomineeRecognitions "

    Public Interface IAwardNomineeRecognitions : Inherits IBusinessObjectCollection

        ''' <summary>
        ''' Shadows hides the base indexer by name, so access through this interface yields
        ''' IAwardNomineeRecognition directly.
        ''' </summary>
        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
                As IAwardNomineeRecognition
        
        Shadows Function CreateNew() As IAwardNomineeRecognition

        Shadows Function AddNew() As IAwardNomineeRecognition

        Overloads Function Add(Item As IAwardNomineeRecognition) As Integer

        Overloads Sub Remove(Item As IAwardNomineeRecognition)

        Overloads Sub Fill(ByVal AwardNomineeRecognitionId As Int64)

    End Interface

#End Region

End Namespace
