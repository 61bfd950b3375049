' Read-only opt-in option row: option type, short name and subname, product id, description and
' default communication method. PromotionalFlag is a String, while MemberOnlyFlag and the three
' Allow flags are Boolean, so callers must compare PromotionalFlag as text.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingOptInOptionsView
		Inherits CALNENIX.API.Core.IBusinessObject
		ReadOnly Property OptionTypeCode() As String
		ReadOnly Property OptionShortName() As String
		ReadOnly Property OptionShortSubname() As String
		ReadOnly Property ProductId() As Integer
		ReadOnly Property OptionDescription() As String
		ReadOnly Property DefaultCommunicationMethodCode() As CALNENIX.API.Core.ICode
		ReadOnly Property DefaultCommunicationMethodCodeString() As String
		ReadOnly Property PromotionalFlag() As String
		ReadOnly Property MemberOnlyFlag() As Boolean
		ReadOnly Property AllowEmailFlag() As Boolean
		ReadOnly Property AllowFaxFlag() As Boolean
		ReadOnly Property AllowMailFlag() As Boolean
	End Interface
End Namespace
