' Declares a sales rep assignment on an advertising contract and its typed list. An assignment
' ties a contract (ContractId plus organization ids) to a sales rep customer (master and sub id)
' over a BeginDate to EndDate span. It also holds an OrderSalesRepCustomerId with a read-only
' OrderSalesRepCustomer collection from OrderInfo.
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo

Namespace AdvertisingInfo
	Partial Public Interface IAdvertisingContractSalesRep
		Inherits IBusinessObject

#Region " Properties "


#Region " Customer Properties "

		Property AdvertisingContractSalesRepCustomerId() As Long

		Property OrganizationId() As String

		Property OrganizationUnitId() As String

		Property ContractId() As Long

		''' <summary>
		''' OrderSalesRepCustomerId is a single Long, but OrderSalesRepCustomer returns an
		''' IOrderSalesRepCustomers collection rather than one object.
		''' </summary>
		Property OrderSalesRepCustomerId() As Long

		Property SalesRepMasterCustomerId() As String

		Property SalesRepSubCustomerId() As Integer

		Property BeginDate() As Date

		Property EndDate() As Date

		Property Comments() As String

		ReadOnly Property AddedBy() As String

		ReadOnly Property AddedOn() As Date

		ReadOnly Property ChangedBy() As String

		ReadOnly Property ChangedOn() As Date

		ReadOnly Property ConcurrencyId() As Long


#Region " Customer objects "

		'<summary>
		'  Gets the customer information for sales rep customer
		'</summary>
		ReadOnly Property SalesRepCustomerInfo As CALNENIX.API.CustomerInfo.ICustomer

		ReadOnly Property AdvertisingContract As IAdvertisingContract

		ReadOnly Property OrderSalesRepCustomer As IOrderSalesRepCustomers

		ReadOnly Property SalesRepName As String

#End Region

#End Region

#End Region
	End Interface

	Partial Public Interface IAdvertisingContractSalesReps

		Inherits IBusinessObjectCollection

		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingContractSalesRep

		Function CreateNew() As IAdvertisingContractSalesRep

		Function AddNew() As IAdvertisingContractSalesRep

		Function Add(ByVal Item As IAdvertisingContractSalesRep) As Integer

		Sub Remove(ByVal Item As IAdvertisingContractSalesRep)

		''' <summary>
		''' Fill takes three Long ids: the assignment's own id, the contract id and the order sales
		''' rep customer id.
		''' </summary>
		Shadows Sub Fill(ByVal AdvertisingContractSalesRepCustomerId As Long, ByVal ContractId As Long, ByVal OrderSalesRepCustomerId As Long)

	End Interface

End Namespace
