' Typed collection contract for IMarketingMailMaster, loaded by Fill from organization,
' organization unit and key code, with integer-indexed access and members that create, add and
' remove entries.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingMailMasters
		Inherits CALNENIX.API.Core.IBusinessObjectCollection
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingMailMaster
		Function CreateNew() As IMarketingMailMaster
		Function AddNew() As IMarketingMailMaster
		Function Add(ByVal Item As IMarketingMailMaster) As Integer
		Sub Remove(ByVal Item As IMarketingMailMaster)
        Sub Fill(OrganizationId As String, OrganizationUnitId As String, KeyCode As String)
    End Interface
End Namespace
