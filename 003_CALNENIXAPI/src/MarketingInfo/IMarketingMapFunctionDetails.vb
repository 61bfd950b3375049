' Typed collection contract for map function detail rows. Fill takes a single
' MarketingMapFunctionDetailId as a Long, not the parent's String MarketingMapFunctionId.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingMapFunctionDetails
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingMapFunctionDetail
		Function CreateNew() As IMarketingMapFunctionDetail
		Function AddNew() As IMarketingMapFunctionDetail
		Function Add(ByVal Item As IMarketingMapFunctionDetail) As Integer
		Sub Remove(ByVal Item As IMarketingMapFunctionDetail)
		Sub Fill(ByVal MarketingMapFunctionDetailId As Long)
	End Interface
End Namespace
