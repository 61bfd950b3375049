' Typed collection contract for badge field lines. Fill takes a MeetingBadgeConfigDetailId, not
' the master id.
Option Strict Off
Option Explicit On
Namespace MeetingInfo
	Public Interface IMeetingBadgeConfigDetails
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMeetingBadgeConfigDetail
		Function CreateNew() As IMeetingBadgeConfigDetail
		Function AddNew() As IMeetingBadgeConfigDetail
		Function Add(ByVal Item As IMeetingBadgeConfigDetail) As Integer
		Sub Remove(ByVal Item As IMeetingBadgeConfigDetail)
		Sub Fill(ByVal MeetingBadgeConfigDetailId As Long)
	End Interface
End Namespace
