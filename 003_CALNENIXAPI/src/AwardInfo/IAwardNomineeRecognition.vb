' Declares a recognition given to a nominee: organization and unit, recognition, award and nominee
' ids, master and sub customer ids, award date, comments and audit fields. It links read-only to
' the customer, award program, nominee and program recognition. It adds a recognition level as
' ICode and String, plus read-only sort order, level, winner name and amount.
Option Explicit On
Option Strict On

Namespace AwardInfo

	''' <summary>
	''' Interface definition For AwardNomineeRecognition
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeRecognition
        Inherits CALNENIX.API.Core.IBusinessObject

        Property AwardNomineeRecognitionId As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property AwardRecognitionId As Long
        Property AwardId() As Long
        Property AwardNomineeId() As Long
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        ''' <summary>
        ''' AwardWinnerNumber is read-only, so callers cannot assign it through this interface.
        ''' </summary>
        ReadOnly Property AwardWinnerNumber() As Integer
        Property AwardDate() As Date
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Child Objects
        ReadOnly Property CustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property AwardProgramInfo() As IAwardProgram
        ReadOnly Property AwardNomineeInfo() As IAwardNominee
        ReadOnly Property AwardProgramRecognitionInfo() As IAwardProgramRecognition

        ReadOnly Property SortOrder() As Integer
        Property RecognitionLevelCode() As CALNENIX.API.Core.ICode
        Property RecognitionLevelCodeString() As String
        ReadOnly Property AwardLevel() As String
        ReadOnly Property AwardWinnerName() As String
        ReadOnly Property AwardAmount() As Decimal

	End Interface

End Namespace
