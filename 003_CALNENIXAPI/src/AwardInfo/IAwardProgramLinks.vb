' Holds two contracts: IAwardProgramLink describes one URL attached to an award, with type code,
' label, description, path, web and active flags and sort order, and IAwardProgramLinks is its
' typed collection.
#Region " IAwardProgramLinks "

#Region " Imports "

Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

#End Region

Namespace AwardInfo

#Region " IAwardProgramLink "

    Public Interface IAwardProgramLink : Inherits IBusinessObject

        Property AwardProgramLinkId As Int64

        Property AwardId As Int64

        ''' <summary>
        ''' The URL type is exposed as an ICode and also as the String UrlTypeString.
        ''' </summary>
        Property UrlType As ICode

        Property UrlTypeString As String

        Property DisplayLabel As String

        Property Description As String

        Property UrlPath As String

        Property WebEnabledFlag As Boolean

        Property ActiveFlag As Boolean

        Property SortOrder As Int32

        ''' <summary>
        ''' As on IAwardProgramFile, the audit fields and ConcurrencyId are settable rather than
        ''' ReadOnly.
        ''' </summary>
        Property AddedBy As String

        Property AddedOn As DateTime

        Property ChangedBy As String

        Property ChangedOn As DateTime

        Property ConcurrencyId As Int64


    End Interface

#End Region

    ''' <summary>
    ''' Typed collection of IAwardProgramLink over IBusinessObjectCollection.
    ''' </summary>
    Public Interface IAwardProgramLinks : Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IAwardProgramLink

        Shadows Function CreateNew() As IAwardProgramLink

        Shadows Function AddNew() As IAwardProgramLink

        Overloads Function Add(Item As IAwardProgramLink) As Integer

        Overloads Sub Remove(Item As IAwardProgramLink)

        Overloads Sub Fill(ByVal AwardProgramLinkId As Int64)

    End Interface

End Namespace

#End Region
