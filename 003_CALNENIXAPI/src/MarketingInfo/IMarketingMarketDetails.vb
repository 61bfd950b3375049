' Typed collection contract for market detail rows, with Fill keyed by one Long
' MarketingMarketDetailId.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingMarketDetails
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingMarketDetail
		Function CreateNew() As IMarketingMarketDetail
		Function AddNew() As IMarketingMarketDetail
		Function Add(ByVal Item As IMarketingMarketDetail) As Integer
		Sub Remove(ByVal Item As IMarketingMarketDetail)
		Sub Fill(ByVal MarketingMarketDetailId As Long)
	End Interface
End Namespace
