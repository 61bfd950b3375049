' One activity logged against a prospect and tied to it by ProspectId. Subsystem, activity code,
' subcode, sub-topic and list code each come as an ICode with a String twin, while Topic and
' KeyCode are plain Strings. FollowupDate is a Date, so assigning Nothing gives 1/1/0001, not an
' empty value. Priority is Decimal, and audit and concurrency fields are read-only.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingProspectActivity
		Inherits CALNENIX.API.Core.IBusinessObject
		Property ProspectActivityId() As Long
		Property ProspectId() As String
		Property Subsystem() As CALNENIX.API.Core.ICode
		Property SubsystemString() As String
		Property ActivityDate() As Date
		Property ActivityCode() As CALNENIX.API.Core.ICode
		Property ActivityCodeString() As String
		Property ActivitySubCode() As CALNENIX.API.Core.ICode
		Property ActivitySubCodeString() As String
		Property ActivityText() As String
		Property Topic() As String
		Property SubTopic() As CALNENIX.API.Core.ICode
		Property SubTopicString() As String
		Property FollowupDate() As Date
		Property KeyCode() As String
		Property ListCode() As CALNENIX.API.Core.ICode
		Property ListCodeString() As String
		Property ResolvedFlag() As Boolean
		Property AttachedFile() As String
		Property Priority() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
    End Interface
End Namespace
