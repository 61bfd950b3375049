' Typed collection of IAwardProgram items over IBusinessObjectCollection. It also offers CopyAward
' overloads that take a source award, a target award and options passed as a NameValueCollection.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo

#Region " IAwardPrograms "

    Public Interface IAwardPrograms : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) _
            As IAwardProgram

        Shadows Function CreateNew() As IAwardProgram

        Shadows Function AddNew() As IAwardProgram

        Overloads Function Add(Item As IAwardProgram) As Integer

        Overloads Sub Remove(Item As IAwardProgram)

        Overloads Sub Fill(ByVal AwardId As Int64)

        ''' <summary>
        ''' Options arrive as string name/value pairs in a
        ''' System.Collections.Specialized.NameValueCollection.
        ''' </summary>
        Sub CopyAward(ByVal SourceProgram As IAwardProgram, ByVal TargetProgram As IAwardProgram, ByVal args As System.Collections.Specialized.NameValueCollection)

        ''' <summary>
        ''' Same as the overload above, with an extra Int64 TargetProgramId.
        ''' </summary>
        Sub CopyAward(ByVal SourceProgram As IAwardProgram, ByVal TargetProgram As IAwardProgram, ByVal args As System.Collections.Specialized.NameValueCollection, ByVal TargetProgramId As Int64)

    End Interface

#End Region

End Namespace
