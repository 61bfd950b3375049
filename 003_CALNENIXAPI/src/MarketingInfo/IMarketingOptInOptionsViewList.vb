' Typed collection contract for opt-in option rows, with Fill keyed by both an option type code
' and an option short name.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingOptInOptionsViewList
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingOptInOptionsView
		Function CreateNew() As IMarketingOptInOptionsView
		Function AddNew() As IMarketingOptInOptionsView
		Function Add(ByVal Item As IMarketingOptInOptionsView) As Integer
        Sub Remove(ByVal Item As IMarketingOptInOptionsView)
        Sub Fill(ByVal OptionTypeCode As String, ByVal OptionShortName As String)
    End Interface
End Namespace
