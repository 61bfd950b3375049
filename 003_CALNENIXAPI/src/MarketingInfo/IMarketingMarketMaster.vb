' Contract for a market record, loaded through its collection by organization, organization unit
' and market code. It carries a date, a cost, a validity window, and campaign, department and
' promotion codes in ICode and String form. Read-only members expose the mail masters and product
' details under the market, the agency customer, a usage list and free-shipping details.
' CalculateResults is a Sub with sixteen parameters.
Option Strict Off
Option Explicit On
Imports CALNENIX.API.OrderInfo

Namespace MarketingInfo
	Public Interface IMarketingMarketMaster
		Inherits CALNENIX.API.Core.IBusinessObject
		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Description() As String
		Property MarketDate() As Date
		Property CampaignCode() As CALNENIX.API.Core.ICode
		Property CampaignCodeString() As String
		Property AgencyMasterCustomer() As String
		''' <summary>
		''' The agency customer is given as a String master plus an Integer sub value, the same
		''' shape FacilityMasterCustomer and FacilitySubCustomer use. AgencyCustomerInfo returns it
		''' as one ICustomer.
		''' </summary>
		Property AgencySubCustomer() As Integer
		Property DepartmentCode() As CALNENIX.API.Core.ICode
		Property DepartmentCodeString() As String
		Property PromotionCode() As CALNENIX.API.Core.ICode
		Property PromotionCodeString() As String
		Property MarketingCost() As Decimal
        Property ActiveFlag() As Boolean
		Property ValidFrom() As Date
        Property ValidTo() As Date
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property MailMasters() As IMarketingMailMasters
        ReadOnly Property Details() As IMarketingMarketDetails
		ReadOnly Property AgencyCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
		Property MarketCode() As String
        ''' <summary>
        ''' IsActive and IsCodeValid are read-only, separate from the settable ActiveFlag, ValidFrom
        ''' and ValidTo.
        ''' </summary>
        ReadOnly Property IsActive() As Boolean
		ReadOnly Property IsCodeValid() As Boolean
		ReadOnly Property MarketUsageList() As IMarketingMarketUsageViewList
        ''' <summary>
        ''' None of the sixteen parameters is marked ByRef, and VB.NET passes parameters ByVal by
        ''' default. Any value an implementation assigns to them is therefore not seen by the
        ''' caller.
        ''' </summary>
        Sub CalculateResults(ProspectResult As Long, CustomerResult As Long, TotalAmount As Double, _
                             ListCost As Double, TotalNoOfOrders As Long, TotalNoOfPeople As Long, _
                             CustomerClass As String, CustomerStatus As String, RecordType As String, _
                             Subsystem As String, ListCode As String, MarketCode As String, _
                             FromDate As Date, ToDate As Date, Responses As Long, ListEffectiveNess As Double)
        Property QualifiesForFreeShippingFlag() As Boolean
        ''' <summary>
        ''' FreeShippingId is the settable String key. FreeShippingInfo is its read-only typed
        ''' counterpart.
        ''' </summary>
        Property FreeShippingId() As String
        ReadOnly Property FreeShippingInfo() As IOrderFreeShipping
    End Interface
End Namespace
