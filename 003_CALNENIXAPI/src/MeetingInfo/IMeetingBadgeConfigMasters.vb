' Typed collection contract for badge layouts, with Fill keyed by one Long
' MeetingBadgeConfigMasterId.
Option Strict Off
Option Explicit On
Namespace MeetingInfo
	Public Interface IMeetingBadgeConfigMasters
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMeetingBadgeConfigMaster
		Function CreateNew() As IMeetingBadgeConfigMaster
		Function AddNew() As IMeetingBadgeConfigMaster
		Function Add(ByVal Item As IMeetingBadgeConfigMaster) As Integer
		Sub Remove(ByVal Item As IMeetingBadgeConfigMaster)
		Sub Fill(ByVal MeetingBadgeConfigMasterId As Long)
	End Interface
End Namespace
