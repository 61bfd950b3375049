' One document an award asks for. It has a type code, a description, an Int32 Quantity, a
' RequiredFlag and a sort order, with read-only audit fields.
#Region " IAwardProgramDocument "

#Region " Imports "

Imports CALNENIX.API.Core

#End Region


Namespace AwardInfo

    Public Interface IAwardProgramDocument : Inherits IBusinessObject

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property AwardDocumentId As Int64

        Property AwardId As Int64

        Property DocumentTypeCode As ICode

        Property DocumentTypeCodeString As String

        Property Description As String

        ''' <summary>
        ''' Int32 count of copies of this document.
        ''' </summary>
        Property Quantity As Int32

        Property RequiredFlag As Boolean

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As DateTime

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As DateTime

        ReadOnly Property ConcurrencyId As Int64

        ''' <summary>
        ''' ReadOnly, unlike the settable Description above.
        ''' </summary>
        ReadOnly Property WebDocumentDescription As String

        Property SortOrder As Int32

    End Interface

End Namespace

#End Region
