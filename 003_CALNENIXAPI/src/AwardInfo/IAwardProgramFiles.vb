' Holds two contracts: IAwardProgramFile links an award to an application resource by ResourceId
' with ordering and a web flag, and IAwardProgramFiles is its typed collection. ResourceInfo and
' the display members are read-only views of that resource.
#Region " IAwardProgramFiles "

#Region " Imports "

Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

#End Region

Namespace AwardInfo

#Region " IAwardProgramFile "

    Public Interface IAwardProgramFile
        Inherits IBusinessObject

        Property AwardProgramFileId As Int64

        Property AwardId As Int64

        Property ResourceId As Int64

        Property SortOrder As Int32
        Property WebEnabledFlag As Boolean

        ''' <summary>
        ''' Unlike most entities in this namespace, the audit fields and ConcurrencyId here are
        ''' settable, not ReadOnly.
        ''' </summary>
        Property AddedBy As String

        Property AddedOn As DateTime

        Property ChangedBy As String

        Property ChangedOn As DateTime

        Property ConcurrencyId As Int64

        ''' <summary>
        ''' The read-only IApplicationResource reached through ResourceId; FileDescription,
        ''' DisplayName and FileName below are also read-only.
        ''' </summary>
        ReadOnly Property ResourceInfo As IApplicationResource

        ReadOnly Property FileDescription As String

        ReadOnly Property DisplayName As String

        ReadOnly Property FileName As String

    End Interface

#End Region

    ''' <summary>
    ''' Typed collection of IAwardProgramFile, with Shadows and Overloads members re-declared for
    ''' that item type.
    ''' </summary>
    Public Interface IAwardProgramFiles
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IAwardProgramFile

        Shadows Function CreateNew() As IAwardProgramFile

        Shadows Function AddNew() As IAwardProgramFile

        Overloads Function Add(Item As IAwardProgramFile) As Integer

        Overloads Sub Remove(Item As IAwardProgramFile)

        Overloads Sub Fill(ByVal AwardProgramFileId As Int64)

    End Interface

End Namespace

#End Region
