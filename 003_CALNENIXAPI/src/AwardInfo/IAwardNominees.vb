' Typed collection of IAwardNominee items over IBusinessObjectCollection. Indexing, creating,
' adding, removing and Fill by an Int64 id use the nominee interface.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardNominees "

    Public Interface IAwardNominees : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardNominee

        Shadows Function CreateNew() As IAwardNominee

        Shadows Function AddNew() As IAwardNominee

        Overloads Function Add(Item As IAwardNominee) As Integer

        Overloads Sub Remove(Item As IAwardNominee)

        Overloads Sub Fill(ByVal AwardNomineeId As Int64)

    End Interface

#End Region

End Namespace
