' Typed collection contract for map functions, with integer-indexed access, creation and removal
' members, and Fill keyed by the String MarketingMapFunctionId.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingMapFunctions
		Inherits  CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingMapFunction
		Function CreateNew() As IMarketingMapFunction
        Function AddNew() As IMarketingMapFunction
        Function Add(ByVal Item As IMarketingMapFunction) As Integer
        Sub Remove(ByVal Item As IMarketingMapFunction)
        Sub Fill(ByVal MarketingMapFunctionId As String)
    End Interface
End Namespace
