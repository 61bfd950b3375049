' Declares a read-only row for an order line seen in household history, and a typed list to hold
' such rows. Each row carries order, line, product, status, billing and shipping identifiers. Each
' status, rate and product type code appears both as an ICode and as its string. With Option
' Strict On, no implicit narrowing conversions happen between these types.
Option Strict On
Option Explicit On

Namespace OrderInfo
	 Public Interface IOrderHouseholdHistoryView
		Inherits CALNENIX.API.Core.IBusinessObject

		ReadOnly Property OrderDate() As Date
		ReadOnly Property ProductId() As String 
		ReadOnly Property ParentProduct() As String 
		ReadOnly Property ProductCode() As String 
		ReadOnly Property Subsystem() As String 
		ReadOnly Property ShortName() As String 
		ReadOnly Property OrderStatusCode() As CALNENIX.API.Core.ICode
		ReadOnly Property OrderStatusCodeString() As String 
		ReadOnly Property LineStatusCode() As CALNENIX.API.Core.ICode
		ReadOnly Property LineStatusCodeString() As String 
		ReadOnly Property OrderNumber() As String 
		ReadOnly Property OrderLineNumber() As Decimal 
		ReadOnly Property ActualTotalAmount() As Decimal 
		ReadOnly Property FulfillStatusCode() As CALNENIX.API.Core.ICode
		ReadOnly Property FulfillStatusCodeString() As String 
		ReadOnly Property OpenBalance() As Decimal 
		ReadOnly Property BalLessDefinitionReceipt() As Decimal
		ReadOnly Property BillMasterCustomerId() As String
		''' <summary>
		''' Sub customer ids are typed String here, as are OrderQuantity and AdvertisingContractId
		''' below. Under Option Strict, code that mixes them with the Integer or Long ids of
		''' IOrderMaster needs an explicit conversion.
		''' </summary>
		ReadOnly Property BillSubCustomerId() As String
		ReadOnly Property ShipMasterCustomerId() As String
		ReadOnly Property ShipSubCustomerId() As String
		ReadOnly Property LineStatusDescription() As String
		ReadOnly Property FulfillStatusDescription() As String
		ReadOnly Property InvoiceNumber() As String
		ReadOnly Property OrganizationId() As String
		ReadOnly Property OrganizationUnitId() As String
		ReadOnly Property CycleBeginDate() As Date
		ReadOnly Property RateStructure() As CALNENIX.API.Core.ICode
		ReadOnly Property RateStructureString() As String
		ReadOnly Property RateCode() As CALNENIX.API.Core.ICode
		ReadOnly Property RateCodeString() As String
		ReadOnly Property LabelName() As String
		ReadOnly Property AdvertisingContractId() As String
		ReadOnly Property BillLabelName() As String
		ReadOnly Property DonationFlag() As String
		ReadOnly Property IssuesArchivedFlag() As String
		ReadOnly Property ProductTypeCode() As CALNENIX.API.Core.ICode
		ReadOnly Property ProductTypeCodeString() As String
		ReadOnly Property ProductTypeDescription() As String
		ReadOnly Property OrderQuantity() As String
		ReadOnly Property InvoiceDate() As Date
        ''' <summary>
        ''' This is the only member of the row without ReadOnly, so it is the one value callers can
        ''' assign.
        ''' </summary>
        Property CustomerHouseHoldId() As String
    End Interface

	 Public Interface IOrderHouseholdHistoryViewList 
		Inherits CALNENIX.API.Core.IBusinessObjectCollection

		''' <summary>
		''' Shadows hides the base collection's indexer by name, so items come back already typed as
		''' household history rows. This list declares no Fill of its own.
		''' </summary>
		Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IOrderHouseholdHistoryView
		Function CreateNew( ) As IOrderHouseholdHistoryView
		Function AddNew() As IOrderHouseholdHistoryView
		Function Add(ByVal Item As IOrderHouseholdHistoryView) As Integer
		Sub Remove(ByVal Item As IOrderHouseholdHistoryView)
	End Interface 

End Namespace 
