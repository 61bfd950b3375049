' One field line on a badge layout, tied to its master by MeetingBadgeConfigMasterId. It sets the
' field, line number, position, font size and font type as ICode and String pairs, plus a
' delimiter, bold and italics switches, and flags for required, web and international-only
' display. Audit and concurrency fields are read-only.
Option Strict Off
Option Explicit On
Namespace MeetingInfo
	Public Interface IMeetingBadgeConfigDetail
		Inherits CALNENIX.API.Core.IBusinessObject
		Property MeetingBadgeConfigDetailId() As Long
		Property MeetingBadgeConfigMasterId() As Long
		Property BadgeFieldCode() As CALNENIX.API.Core.ICode
		Property BadgeFieldCodeString() As String
		''' <summary>
		''' The line number is a code, not an Integer, so ordering lines depends on the code values,
		''' not on arithmetic.
		''' </summary>
		Property LineNumberCode() As CALNENIX.API.Core.ICode
		Property LineNumberCodeString() As String
		Property PositionCode() As CALNENIX.API.Core.ICode
		Property PositionCodeString() As String
		Property Delimiter() As String
		Property RequiredFlag() As Boolean
		Property DisplayOnWeb() As Boolean
		Property DisplayForInternationalOnlyFlag() As Boolean
		Property FontSizeCode() As CALNENIX.API.Core.ICode
		Property FontSizeCodeString() As String
		Property FontTypeCode() As CALNENIX.API.Core.ICode
		Property FontTypeCodeString() As String
		Property BoldFlag() As Boolean
		Property ItalicsFlag() As Boolean
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

		Property FieldCaptionOnScreen() As String
	End Interface
End Namespace
