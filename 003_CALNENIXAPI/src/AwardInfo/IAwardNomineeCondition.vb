' Declares a nominee's condition entry, which ties an award condition to a nominee within an
' award. It holds a validated flag, who validated it and when, audit fields, and a read-only link
' to the program condition.
Option Explicit On
Option Strict On

Namespace AwardInfo

	''' <summary>
	''' Interface definition For IAwardNomineeCondition
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IAwardNomineeCondition
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property AwardNomineeConditionId As Long
        Property AwardId() As Long
        Property AwardConditionId() As Long
        Property AwardNomineeId() As Long
        Property ValidatedFlag() As Boolean
        Property ValidatedBy() As String
        Property ValidationDate() As Date
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Child Objects
        ReadOnly Property ProgramCondition As IAwardProgramCondition

        'Supporting Properties
        ReadOnly Property ConditionDescription As String
        ''' <summary>
        ''' ConditionDescription, ConditionTypeCodeString and SortOrder are read-only, so code using
        ''' this interface reads them but cannot set them.
        ''' </summary>
        ReadOnly Property ConditionTypeCodeString As String
        ReadOnly Property SortOrder As Integer

    End Interface

End Namespace
