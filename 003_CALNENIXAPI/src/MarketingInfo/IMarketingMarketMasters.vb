' Typed collection contract for market masters, with Fill keyed by organization, organization unit
' and market code.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingMarketMasters
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingMarketMaster
		Function CreateNew() As IMarketingMarketMaster
		Function AddNew() As IMarketingMarketMaster
		Function Add(ByVal Item As IMarketingMarketMaster) As Integer
		Sub Remove(ByVal Item As IMarketingMarketMaster)
        Sub Fill(OrganizationId As String, OrganizationUnitId As String, MarketCode As String)
    End Interface
End Namespace
