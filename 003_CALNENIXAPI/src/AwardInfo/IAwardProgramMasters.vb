' Typed collection of IAwardProgramMaster items over IBusinessObjectCollection, with Fill keyed by
' an Int64 AwardProgramId.
#Region " IAwardProgramMasters "

#Region " Imports "

Imports CALNENIX.API.Core

#End Region


Namespace AwardInfo

    Public Interface IAwardProgramMasters : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IAwardProgramMaster

        Shadows Function CreateNew() As IAwardProgramMaster

        Shadows Function AddNew() As IAwardProgramMaster

        Overloads Function Add(Item As IAwardProgramMaster) As Integer

        Overloads Sub Remove(Item As IAwardProgramMaster)

        Overloads Sub Fill(ByVal AwardProgramId As Int64)

    End Interface

End Namespace

#End Region
