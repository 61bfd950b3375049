' Typed collection of IAwardProgramSponsor items on IBusinessObjectCollection, with Fill keyed by
' an Int64 AwardSponsorId.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo

#Region " IAwardProgramSponsors "

    Public Interface IAwardProgramSponsors : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(
                ByVal nIndex As Integer) _
            As IAwardProgramSponsor

        Shadows Function CreateNew() As IAwardProgramSponsor

        Shadows Function AddNew() As IAwardProgramSponsor

        Overloads Function Add(Item As IAwardProgramSponsor) As Integer

        Overloads Sub Remove(Item As IAwardProgramSponsor)

        Overloads Sub Fill(ByVal AwardSponsorId As Int64)

    End Interface

#End Region

End Namespace
