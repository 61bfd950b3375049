' Typed collection of IAwardProgramDocument items over IBusinessObjectCollection. Int32 appears
' where sibling collections write Integer; both name the same type.
#Region " IAwardProgramDocuments "

#Region " Imports "

Imports CALNENIX.API.Core

#End Region


Namespace AwardInfo

    Public Interface IAwardProgramDocuments : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Int32) As IAwardProgramDocument

        Shadows Function CreateNew() As IAwardProgramDocument

        Shadows Function AddNew() As IAwardProgramDocument

        Overloads Function Add(Item As IAwardProgramDocument) As Int32

        Overloads Sub Remove(Item As IAwardProgramDocument)

        Overloads Sub Fill(ByVal AwardDocumentId As Int64)

    End Interface

End Namespace

#End Region
