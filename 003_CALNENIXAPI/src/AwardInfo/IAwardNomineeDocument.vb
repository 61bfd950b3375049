' Declares a document belonging to a nominee or a nomination: award and document ids, a document
' type as ICode and String, a URL, the actual file name and audit fields. It also links read-only
' to the program document, award program, nominee and nomination, and carries settable upload
' state.
Option Explicit On
Option Strict On

Namespace AwardInfo

	''' <summary>
	''' Interface definition For IAwardNomineeDocument
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeDocument
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property AwardNomineeDocumentId As Long
        Property AwardId() As Long
        Property AwardDocumentId() As Long
        Property AwardNomineeId() As Long
        Property AwardNomineeNominationId() As Long
        Property DocumentTypeCode() As CALNENIX.API.Core.ICode
        Property DocumentTypeCodeString() As String
        Property URL() As String
        Property ActualFileName() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Other Properties
        ReadOnly Property DocumentInfo() As IAwardProgramDocument
        ReadOnly Property DocumentDescription() As String
        ''' <summary>
        ''' IsFileUploadRequired, FullFilePath and FileUploadedFromWebFlag are all settable, so
        ''' callers can assign the upload state directly through this interface.
        ''' </summary>
        Property IsFileUploadRequired() As Boolean
        Property FullFilePath() As String
        ReadOnly Property AwardProgram() As IAwardProgram
        ReadOnly Property AwardNominee() As IAwardNominee
        ReadOnly Property AwardNomineeNomination() As IAwardNomineeNomination
        ''' <summary>
        ''' WebDocumentType is a read-only String with no ICode twin.
        ''' </summary>
        ReadOnly Property WebDocumentType() As String
		Property FileUploadedFromWebFlag As Boolean
        Property UploadSubFolder() As String ' determines where the upload should go i.e NomineeDocumentUpload or NominationDocumentUpload

    End Interface

End Namespace
