' Parent program that groups awards. It holds a name and code, a type code, flags, web
' descriptions and an image resource id, and reaches its awards through the read-only Details
' collection. The image members work together: ResourceId and ResourceInfo point to the stored
' resource, FullLocalPath and ImageResizeCode are settable strings, and DeleteImageResource and
' AddImageResource act on the image.
#Region " IAwardProgramMaster "

#Region " Imports "

Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo

#End Region

Namespace AwardInfo

    Public Interface IAwardProgramMaster : Inherits IBusinessObject

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property AwardProgramId As Int64

        Property AwardsProgramName As String

        Property AwardProgramTypeCode As ICode

        Property AwardProgramTypeCodeString As String

        Property ActiveFlag As Boolean

        Property WebEnabledFlag As Boolean

        Property WebShortDescription As String

        Property WebLongDescription As String

        Property ResourceId As Int64

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As DateTime

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As DateTime

        ReadOnly Property ConcurrencyId As Int64

        Property AwardsProgramCode As String

        ''' <summary>
        ''' IAwardPrograms collection of awards under this master; it is ReadOnly, so it can only be
        ''' changed through its own methods.
        ''' </summary>
        ReadOnly Property Details As IAwardPrograms

        ''' <summary>
        ''' A settable Boolean flag whose name ties it to the Details collection.
        ''' </summary>
        Property IgnoreDetailsValidation As Boolean

        ReadOnly Property ResourceInfo As IApplicationResource

        Property FullLocalPath As String

        Property ImageResizeCode As String

        Sub DeleteImageResource()

        ''' <summary>
        ''' Takes a file path as a String; DeleteImageResource takes no argument.
        ''' </summary>
        Sub AddImageResource(ByVal FilePath As String)

    End Interface

End Namespace

#End Region
