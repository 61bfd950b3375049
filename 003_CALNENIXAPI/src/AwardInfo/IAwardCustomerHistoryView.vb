' Declares a view row of one customer's award history. It holds the award id, year and name, and
' gives category, program type and recognition level each as description, ICode and String. It
' also holds the nominee id and status and the award date. Every member is read-only except
' Recognition and Amount, which have setters.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Interface definition For IAwardCustomerHistoryView
	''' </summary>
	Public Interface IAwardCustomerHistoryView
		Inherits CALNENIX.API.Core.IBusinessObject

		ReadOnly Property AwardId() As Long
        ReadOnly Property AwardYear() As Integer
        ReadOnly Property AwardName() As String
        ReadOnly Property AwardCategoryDescription() As String
        ReadOnly Property AwardCategoryCode() As CALNENIX.API.Core.ICode
        ReadOnly Property AwardCategoryCodeString() As String
        ReadOnly Property AwardProgramTypeDescription() As String
        ReadOnly Property AwardProgramType() As CALNENIX.API.Core.ICode
        ReadOnly Property AwardProgramTypeString() As String
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property NomineeId() As Long
        ReadOnly Property NomineeStatusDescription() As String
        ReadOnly Property Status() As String
        ReadOnly Property StatusDate() As Date
        ReadOnly Property RecognitionLevelDescription() As String
        ReadOnly Property RecognitionLevelCode() As CALNENIX.API.Core.ICode
        ReadOnly Property RecognitionLevelCodeString() As String
        ''' <summary>
        ''' Recognition is a String and Amount a Decimal, and neither has an ICode twin.
        ''' </summary>
        Property Recognition() As String
        ReadOnly Property AwardDate() As Date
		Property Amount As Decimal

	End Interface

End Namespace
