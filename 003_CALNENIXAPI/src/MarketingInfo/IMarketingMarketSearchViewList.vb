' Collection of market search rows, with Fill keyed by a RowNumber String. CreateNew, AddNew and
' Add are declared even though each row's members are read-only.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingMarketSearchViewList
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingMarketSearchView
		Function CreateNew() As IMarketingMarketSearchView
		Function AddNew() As IMarketingMarketSearchView
        Function Add(ByVal Item As IMarketingMarketSearchView) As Integer
        Sub Remove(ByVal Item As IMarketingMarketSearchView)
        Sub Fill(ByVal RowNumber As String)
    End Interface
End Namespace
