' Read-only row of a market search result. No member has a setter, so nothing can be written back
' through it. It flattens fields from IMarketingMarketMaster and IMarketingMarketDetail into one
' row. Organization and OrganizationUnit replace the Id names used elsewhere, and Subsystem is a
' plain String here, not an ICode.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingMarketSearchView
        Inherits CALNENIX.API.Core.IBusinessObject
        ''' <summary>
        ''' RowNumber is a String, matching the String key that IMarketingMarketSearchViewList.Fill
        ''' takes.
        ''' </summary>
        ReadOnly Property RowNumber() As String
		ReadOnly Property Organization() As String
		ReadOnly Property OrganizationUnit() As String
		ReadOnly Property MarketCode() As String
		ReadOnly Property Description() As String
        ReadOnly Property ActiveFlag() As Boolean
        ReadOnly Property ValidFrom() As Date
        ReadOnly Property ValidTo() As Date
        ReadOnly Property MarketDate() As Date
		ReadOnly Property AgencyMasterCustomer() As String
		ReadOnly Property AgencySubCustomer() As Integer
		ReadOnly Property MarketingCost() As Decimal
		ReadOnly Property Subsystem() As String
		ReadOnly Property ParentProduct() As String
		ReadOnly Property ProductCode() As String
		ReadOnly Property CampaignCode() As CALNENIX.API.Core.ICode
		ReadOnly Property CampaignCodeString() As String
		ReadOnly Property DepartmentCode() As CALNENIX.API.Core.ICode
		ReadOnly Property DepartmentCodeString() As String
		ReadOnly Property PromotionCode() As CALNENIX.API.Core.ICode
		ReadOnly Property PromotionCodeString() As String
	End Interface
End Namespace
