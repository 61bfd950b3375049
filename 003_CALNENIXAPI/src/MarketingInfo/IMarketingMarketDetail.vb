' A product entry under a market code, naming organization, organization unit, parent product and
' product code, with the subsystem in ICode and String form. ProductInfo and ProductDescription
' are read-only views of the linked product, and audit and concurrency fields cannot be set here.
Option Strict Off
Option Explicit On
Namespace MarketingInfo
	Public Interface IMarketingMarketDetail
		Inherits CALNENIX.API.Core.IBusinessObject
		Property MarketingMarketDetailId() As Long
		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property ParentProduct() As String
		Property ProductCode() As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long
		Property MarketCode() As String
		ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct
		Property Subsystem() As CALNENIX.API.Core.ICode
		Property SubsystemString() As String
		ReadOnly Property ProductDescription() As String
	End Interface
End Namespace
