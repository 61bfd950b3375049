Imports CALNENIX.API.Core


Namespace AdvertisingInfo
	''' <summary>
	''' Every member is ReadOnly, so a row of this view cannot be changed through this interface.
	''' </summary>
	Public Interface IAdvertisingInsertionOrdersView
		Inherits IBusinessObject

		ReadOnly Property OrderNumber As String

		'<summary>
		' Gets the order date.
		'</summary>
		ReadOnly Property OrderDate As Date

		'<summary>
		' Gets the organization id.
		'</summary>
		ReadOnly Property OrganizationId As String

		'<summary>
		' Gets the organization unit id.
		'</summary>
		ReadOnly Property OrganizationUnitId As String

		' Gets the status code for the order.
		'</summary>
		ReadOnly Property OrderStatusCode As ICode

		' Gets the status code for order in string format.
		'</summary>
		ReadOnly Property OrderStatusCodeString As String

		''' <summary>
		''' Long id, which is 0 when never set.
		''' </summary>
		ReadOnly Property AdvertisingContractId As Long

		ReadOnly Property AdvertisingRateCardYearCode As String

		'<summary>
		' Gets the Master Customer ID of the bill-to customer for the order.
		'</summary>
		ReadOnly Property BillMasterCustomerId As String

		'<summary>
		'Gets the Sub Customer ID of the bill-to customer for the order.
		'</summary>
		ReadOnly Property BillSubCustomerId As Integer

		'<summary>
		' Gets the Master Customer ID of the ship-to customer for the order.
		'</summary>
		ReadOnly Property ShipMasterCustomerId As String

		'<summary>
		'Gets the Sub Customer ID of the ship-to customer for the order.
		'</summary>
		ReadOnly Property ShipSubCustomerId As Integer

		ReadOnly Property AdvertisingAgencyMasterCustomerId As String
		ReadOnly Property AdvertisingAgencySubCustomerId As Integer

		''' <summary>
		''' Decimal, so the line number can hold values such as 1.5 that an Integer could not.
		''' </summary>
		ReadOnly Property OrderLineNumber As Decimal

		ReadOnly Property InvoiceNumber As String
		''' <summary>
		''' Date value type: a row whose invoice date was never set reads as 1/1/0001, not Nothing.
		''' </summary>
		ReadOnly Property InvoiceDate As Date

		ReadOnly Property AdvertisingMedia As String
		ReadOnly Property Subsystem As String

		ReadOnly Property LineStatusCode As ICode
		ReadOnly Property LineStatusCodeString As String

		ReadOnly Property BilltoLabelName As String
		ReadOnly Property BilltoLastFirstName As String
		ReadOnly Property BilltoSearchName As String

		ReadOnly Property ShiptoLabelName As String
		ReadOnly Property ShiptoLastFirstName As String
		ReadOnly Property ShiptoSearchName As String

		ReadOnly Property AgencyLabelName As String
		ReadOnly Property AgencyLastFirstName As String
		ReadOnly Property AgencySearchName As String

	End Interface

	''' <summary>
	''' This list declares no typed Fill, so any Fill call resolves to the one on
	''' IBusinessObjectCollection.
	''' </summary>
	Public Interface IAdvertisingInsertionOrdersViewList
		Inherits IBusinessObjectCollection

		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingInsertionOrdersView

		Function CreateNew() As IAdvertisingInsertionOrdersView

		Function AddNew() As IAdvertisingInsertionOrdersView

		Function Add(ByVal Item As IAdvertisingInsertionOrdersView) As Integer

		Sub Remove(ByVal Item As IAdvertisingInsertionOrdersView)

	End Interface
End Namespace
