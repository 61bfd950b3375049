' Declares the contract for a marketing market record as a business object: organization keys,
' descriptive fields, a validity date range, audit fields, child collections of mail masters,
' details and usage views, and a results calculation that hands its figures back through reference
' parameters. Campaign, department and promotion codes each appear twice, as an ICode object and
' as a string, and free shipping is likewise exposed both as an identifier and as a read-only info
' object.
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
		Property AgencySubCustomer() As Integer
		Property DepartmentCode() As CALNENIX.API.Core.ICode
		Property DepartmentCodeString() As String
		Property PromotionCode() As CALNENIX.API.Core.ICode
		Property PromotionCodeString() As String
		Property MarketingCost() As Decimal
        ''' <summary>
        ''' ActiveFlag can be set, while IsActive further down is a separate property that has only
        ''' a getter.
        ''' </summary>
        Property ActiveFlag() As Boolean
		Property ValidFrom() As Date
        Property ValidTo() As Date
        ''' <summary>
        ''' The audit and concurrency values have only getters here, so callers of this interface
        ''' can read them but cannot assign them.
        ''' </summary>
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' These collections are read-only references: callers work with their contents through the
        ''' returned objects but cannot replace the collections themselves.
        ''' </summary>
        ReadOnly Property MailMasters() As IMarketingMailMasters
        ReadOnly Property Details() As IMarketingMarketDetails
		ReadOnly Property AgencyCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
		Property MarketCode() As String
        ReadOnly Property IsActive() As Boolean
		ReadOnly Property IsCodeValid() As Boolean
		ReadOnly Property MarketUsageList() As IMarketingMarketUsageViewList
        ''' <summary>
        ''' The results, totals, Responses and ListEffectiveNess are ByRef: the calculation
        ''' hands them back in the caller's variables. The other parameters are inputs. The amounts are
        ''' Doubles, unlike the Decimal MarketingCost: a Decimal passed as ListCost widens
        ''' implicitly and can lose precision.
        ''' </summary>
        Sub CalculateResults(ByRef ProspectResult As Long, ByRef CustomerResult As Long, ByRef TotalAmount As Double, _
                             ListCost As Double, ByRef TotalNoOfOrders As Long, ByRef TotalNoOfPeople As Long, _
                             CustomerClass As String, CustomerStatus As String, RecordType As String, _
                             Subsystem As String, ListCode As String, MarketCode As String, _
                             FromDate As Date, ToDate As Date, ByRef Responses As Long, ByRef ListEffectiveNess As Double)
        Property QualifiesForFreeShippingFlag() As Boolean
        Property FreeShippingId() As String
        ReadOnly Property FreeShippingInfo() As IOrderFreeShipping
    End Interface
End Namespace
