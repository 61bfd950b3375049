' Collection of usage rows with no Fill member, unlike the other collection contracts here. It is
' reached through the read-only IMarketingMarketMaster.MarketUsageList.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingMarketUsageViewList
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingMarketUsageView
		Function CreateNew() As IMarketingMarketUsageView
		Function AddNew() As IMarketingMarketUsageView
        Function Add(ByVal Item As IMarketingMarketUsageView) As Integer
        Sub Remove(ByVal Item As IMarketingMarketUsageView)
    End Interface
End Namespace
