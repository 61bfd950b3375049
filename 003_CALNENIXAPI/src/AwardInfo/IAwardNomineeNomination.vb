' Declares one nomination of a nominee: organization and unit, nomination, nominee and award ids,
' master and sub customer ids, the nomination date and audit fields. It exposes read-only child
' documents and questions, and links to the nominating customer, the nominee and the award
' program. It also holds a fee order number and line, a status as ICode and String, and read-only
' flags for required attachments and responses. Two methods return nothing: AddDefaultQuestions,
' and AddDefaultAttachments, which takes a Boolean CopyRequiredOnly.
Option Explicit On
Option Strict On

Namespace AwardInfo

	''' <summary>
	''' Interface definition For IAwardNomineeNomination
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeNomination
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property AwardNomineeNominationId() As Long
        Property AwardNomineeId() As Long
        Property AwardId() As Long
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property NominationDate() As Date
        ''' <summary>
        ''' FirstNominationFlag is read-only here, though IAwardNomineeNominationView declares its
        ''' own FirstNominationFlag as settable.
        ''' </summary>
        ReadOnly Property FirstNominationFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Child Objects
        ReadOnly Property Documents() As IAwardNomineeDocuments
        ReadOnly Property Questions() As IAwardNomineeQuestions
        ReadOnly Property NominatedBy() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property Nominee() As IAwardNominee

        'Other Properties
        ReadOnly Property DocumentsAttached As Integer
        ReadOnly Property AwardProgram() As IAwardProgram
        ReadOnly Property ResponseDetail() As String
        ReadOnly Property NominatorLastFirstName() As String
		ReadOnly Property NominatorLabelName() As String
		''' <summary>
		''' Specifies whether any related document(s) stored in ArchDocument table needs to be deleted
		''' </summary>
		Property IsRelatedDocumentDeleteRequired() As Boolean
		''' <summary>
		''' Used to store uploaded files with ArchDocument Table
		''' Join all  AwardId,NominationId,MasterCustomerId and SubCustomerID with dash
		''' </summary>
		ReadOnly Property UploadFilePrefix() As String
        Property NominationFeeOrderNumber As String
        ''' <summary>
        ''' NominationFeeOrderLineNumber is an Integer and NominationFeeOrderNumber a String. The
        ''' read-only OrderNumberOrderLineNumberString below is also a String.
        ''' </summary>
        Property NominationFeeOrderLineNumber As Integer
        ReadOnly Property OrderNumberOrderLineNumberString As String
        Property NominationStatusCode As CALNENIX.API.Core.ICode
        Property NominationStatusCodeString As String
        ReadOnly Property RequiredAttachmentsUploadedFlag As Boolean
        ReadOnly Property RequiredResponsesProvidedFlag As Boolean
        ReadOnly Property NominationReviewers As IAwardNominationReviewers
        ReadOnly Property EmployerMasterCustomerId() As String
        ReadOnly Property EmployerSubCustomerId() As Integer

		Sub AddDefaultQuestions()
		Sub AddDefaultAttachments(CopyRequiredOnly As Boolean)

	End Interface

End Namespace
