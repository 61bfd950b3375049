' Declares a nominee for an award: organization and unit, nominee and award ids, master and sub
' customer ids, a status given as ICode, String and date, and audit fields. It exposes read-only
' child collections for conditions, nominations, reviewers and recognitions, and read-only links
' to the customer and award program. It also carries point-of-contact details and score totals.
Option Explicit On
Option Strict On

Namespace AwardInfo

	''' <summary>
	''' Interface definition For AwardNominee
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNominee
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property AwardNomineeId As Long
        Property AwardId As Long
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property NomineeStatusCode() As CALNENIX.API.Core.ICode
        Property NomineeStatusCodeString() As String
        Property NomineeStatusDate() As Date
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Child Objects
        ReadOnly Property Conditions() As IAwardNomineeConditions
        ReadOnly Property Nominations() As IAwardNomineeNominations
        ReadOnly Property Reviewers() As IAwardNomineeReviewers

        'Customer Info from Customer Module
        ReadOnly Property CustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property AwardProgram() As IAwardProgram
        ReadOnly Property NomineeLastFirstName() As String
        ReadOnly Property NomineeLabelName() As String
        ReadOnly Property Recognitions() As IAwardProgramRecognitions
        Property NomineeCreatedOnlineFlag() As Boolean
        Property PointofContactName() As String
        Property PointofContactPhone() As String
        Property PointofContactEmailAddress() As String
        Property PointofContactEmployer() As String
        ''' <summary>
        ''' TotalScore is a Long while AverageScore and MedianScore are Decimal, and all three are
        ''' settable through this interface.
        ''' </summary>
        Property TotalScore() As Long
        Property AverageScore() As Decimal
        Property MedianScore() As Decimal

        ''' <summary>
        ''' NomineeRecognitions is typed IAwardNomineeRecognitions, which is distinct from
        ''' Recognitions above, typed IAwardProgramRecognitions.
        ''' </summary>
        ReadOnly Property NomineeRecognitions() As IAwardNomineeRecognitions
        ReadOnly Property ReviewProcessList() As IAwardProgramAwardReviewProcessList
        ReadOnly Property IsEligibleForRecognition As Boolean
        ''' <summary>
        ''' The employer ids are read-only and keep the String and Integer pairing used by
        ''' MasterCustomerId and SubCustomerId.
        ''' </summary>
        ReadOnly Property EmployerMasterCustomerId() As String
        ReadOnly Property EmployerSubCustomerId() As Integer
    End Interface

End Namespace
