' Declares a view row of a nomination that places nominee details beside first-nominator details.
' For each of the two it gives ids, label, first, middle, last and last-first names, and record
' type. The row also carries the nomination date, the nominee status as description, ICode, String
' and date, a link to the full nominee, scores and audit fields.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Interface definition For IAwardNomineeNominationView
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeNominationView
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String
		Property OrganizationUnitId() As String
		ReadOnly Property AwardId() As Long
        ReadOnly Property AwardNomineeId() As Long
        ReadOnly Property NomineeCreatedOnlineFlag() As Boolean
        ReadOnly Property AwardNomineeNominationId() As Long
        ReadOnly Property NomineeMasterCustomerId() As String
        ''' <summary>
        ''' NomineeSubCustomerId and FirstNominatorSubCustomerId are Strings here, while
        ''' IAwardNominee and IAwardNomineeNomination declare SubCustomerId as Integer. Under Option
        ''' Strict On, moving a value between them needs an explicit conversion.
        ''' </summary>
        ReadOnly Property NomineeSubCustomerId() As String
        ReadOnly Property NomineeLabelName() As String
        ReadOnly Property NomineeFirstName() As String
        ReadOnly Property NomineeMiddleName() As String
        ReadOnly Property NomineeLastName() As String
        ReadOnly Property NomineeLastFirstName() As String
        ReadOnly Property NomineeRecordType() As String
		ReadOnly Property FirstNominatorMasterCustomerId() As String
		ReadOnly Property FirstNominatorSubCustomerId() As String
		ReadOnly Property FirstNominatorLabelName() As String
		ReadOnly Property FirstNominatorFirstName() As String
		ReadOnly Property FirstNominatorMiddleName() As String
		ReadOnly Property FirstNominatorLastName() As String
		ReadOnly Property FirstNominatorLastFirstName() As String
		ReadOnly Property FirstNominatorRecordType() As String
		ReadOnly Property NominationDate As Date
        ReadOnly Property NomineeStatusDescription() As String
        Property NomineeStatusCode() As CALNENIX.API.Core.ICode
        Property NomineeStatusCodeString() As String
        Property NomineeStatusDate() As Date
        ReadOnly Property Nominee() As IAwardNominee
		''' <summary>
		''' FirstNominationFlag is settable here, unlike the read-only one on
		''' IAwardNomineeNomination. The nominee status members just above it are settable as well.
		''' </summary>
		Property FirstNominationFlag() As Boolean
        ReadOnly Property AverageScore() As Decimal
        ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId As Long

        ReadOnly Property TotalScore() As Long
		ReadOnly Property MedianScore() As Decimal

	End Interface

End Namespace
