' Typed collection contract for prospect activities, with Fill keyed by one Long
' ProspectActivityId.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingProspectActivities
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingProspectActivity
		Function CreateNew() As IMarketingProspectActivity
		Function AddNew() As IMarketingProspectActivity
		Function Add(ByVal Item As IMarketingProspectActivity) As Integer
		Sub Remove(ByVal Item As IMarketingProspectActivity)
		Sub Fill(ByVal ProspectActivityId As Long)
	End Interface
End Namespace
