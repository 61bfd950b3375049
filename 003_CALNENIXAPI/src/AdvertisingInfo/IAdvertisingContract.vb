' Declares the advertising contract record, its contact and media children, a read-only contract
' view, and a typed collection for each. A contract names three customers (advertiser, bill-to and
' agency), each by a String master id and an Integer sub id. It carries coded settings as paired
' ICode and String properties and exposes read-only totals, related customers, linked contracts
' and child collections. Contract grouping goes through LinkContractToGroupAndSave and
' DeLinkContractFromGroupAndSave, both of which take the primary contract's id.
' IAdvertisingContracts adds CopyContract, which returns an IAdvertisingContract built from a
' source contract plus replacement customer ids and codes.
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.AdvertisingInfo
Imports CALNENIX.API.CustomerInfo


Namespace AdvertisingInfo
	Partial Public Interface IAdvertisingContract
		Inherits IBusinessObject

#Region " Properties "

		''' <summary>
		''' ContractId is a Long, and contacts, media, sales reps and the contract view all carry a
		''' ContractId of the same type.
		''' </summary>
		Property ContractId As Long

		''' <summary>
		''' OrganizationId and OrganizationUnitId are Strings that also appear on contract media,
		''' sales reps and both view types.
		''' </summary>
		Property OrganizationId As String

		Property OrganizationUnitId As String

		Property PONumber As String

		''' <summary>
		''' Each customer role is a pair of a String master id and an Integer sub id, set
		''' separately, so changing a role means assigning both halves.
		''' </summary>
		Property AdvertiserMasterCustomerId As String

		Property AdvertiserSubCustomerId As Integer

		Property BillMasterCustomerId As String

		Property BillSubCustomerId As Integer

		Property AgencyMasterCustomerId As String

		Property AgencySubCustomerId As Integer

		''' <summary>
		''' This is a Decimal percent, and OverrideAgencyCommissionPercent is declared separately
		''' further down, so the discount and commission overrides are distinct settings.
		''' </summary>
		Property OverrideAgencyDiscountPercent As Decimal

		''' <summary>
		''' EffectiveDate and ExpirationDate are independent Date properties, and the interface
		''' imposes no ordering between them.
		''' </summary>
		Property EffectiveDate As Date

		Property ExpirationDate As Date

		''' <summary>
		''' Each coded field comes as an ICode property plus a same-named String property; both are
		''' settable, and the interface does not say which one wins when they differ.
		''' </summary>
		Property ContractClassCode As ICode

		Property ContractClassCodeString As String

		Property ContractStatusCode As ICode

		Property ContractStatusCodeString As String

		Property ContractStatusDate As Date

		Property RateStructure As ICode

		Property RateStructureString As String

		Property RateCode As ICode

		Property RateCodeString As String

		''' <summary>
		''' FrequencyCommitment is a Decimal, so fractional commitments can be stored.
		''' </summary>
		Property FrequencyCommitment As Decimal

		Property FrequencyRuleCode As ICode

		Property FrequencyRuleCodeString As String

		Property WebRateCode As ICode

		Property WebRateCodeString As String

		''' <summary>
		''' Tear sheet quantities are Decimals, held separately for the advertiser and for the
		''' agency.
		''' </summary>
		Property TearSheetAdvertiserQuantity As Decimal

		Property TearSheetAgencyQuantity As Decimal

		Property FrequencyStatusCode As ICode

		Property FrequencyStatusCodeString As String

		''' <summary>
		''' Audit fields and ConcurrencyId are read-only, so they cannot be assigned through this
		''' contract.
		''' </summary>
		ReadOnly Property AddedBy As String

		ReadOnly Property AddedOn As Date

		ReadOnly Property ChangedBy As String

		ReadOnly Property ChangedOn As Date

		ReadOnly Property ConcurrencyId As Long


		''' <summary>
		''' ActualFrequency and EarnedPages are settable Decimals, while CalculatedActualFrequency
		''' and CalculatedEarnedPages are read-only Doubles. Code that compares a stored value with
		''' its calculated counterpart has to convert between Decimal and Double.
		''' </summary>
		Property ActualFrequency As Decimal

		Property EarnedPages As Decimal


#Region " CHILD Objects "

		'<summary>
		'  Gets the Contacts associated with contract
		'</summary>
		ReadOnly Property Contacts As IAdvertisingContractContacts

		'<summary>
		'  Gets the Media associated with contract
		'</summary>
		ReadOnly Property MediaList As IAdvertisingContractMediaList

		''' <summary>
		''' Returns the OrderInfo collection type IOrderMasters rather than an advertising type.
		''' </summary>
		ReadOnly Property OrderMasters() As IOrderMasters

#End Region

#Region " Parent Objects "

		' Contract value invoiced
		ReadOnly Property ContractValueInvoiced() As Double

		' Contract value uninvoiced
		ReadOnly Property ContractValueUninvoiced() As Double

		' Total contract balance
		ReadOnly Property TotalContractBalance() As Double

		' Total contract value
		ReadOnly Property TotalContractValue() As Double

		' Total contract receipts
		ReadOnly Property TotalContractReceipts() As Double

		' Total avertiser schedule receipts
		ReadOnly Property TotalContractScheduleReceipts() As Double

		' Net contract receipts
		ReadOnly Property NetContractReceipts() As Double

		' Calculated actual frequency
		ReadOnly Property CalculatedActualFrequency() As Double

		'<summary>
		'  Gets the customer information of the advertiser.
		'</summary>
		ReadOnly Property AdvertiserCustomerInfo As CALNENIX.API.CustomerInfo.ICustomer

		'<summary>
		'  Gets the customer information of the agency.
		'</summary>
		ReadOnly Property AgencyCustomerInfo As CALNENIX.API.CustomerInfo.ICustomer

		''' <summary>
		''' Matches by name the BillMasterCustomerId and BillSubCustomerId pair above, whereas the
		''' contract view spells the same role BillTo.
		''' </summary>
		ReadOnly Property BillToCustomerInfo As CALNENIX.API.CustomerInfo.ICustomer

#End Region


#Region " Agency Override Discount or Commission % Properties "

		'<summary>
		'  Gets/sets a value indicating the agency override commission percent for this contract only.
		'  If the value is greater than 0, it will override the agency class code commission percent.
		'</summary>
		Property OverrideAgencyCommissionPercent As Decimal

#End Region

		''' <summary>
		''' The status reason follows the same ICode plus String pairing as the other codes.
		''' </summary>
		Property ContractStatusReasonCode As ICode
		Property ContractStatusReasonCodeString As String

		''' <summary>
		''' IAdvertisingCustomer also declares GiveAgencyDiscountFlag, so this setting exists both
		''' per advertiser and per contract.
		''' </summary>
		Property GiveAgencyDiscountFlag As Boolean

		''' <summary>
		''' AdvertiserCommitmentQty is a Decimal held apart from FrequencyCommitment, and nothing
		''' here relates the two.
		''' </summary>
		Property AdvertiserCommitmentQty As Decimal

		''' <summary>
		''' The bill address is a Long address id with an ICode/String address type pair, the same
		''' shape as CustomerAddressId and AddressTypeCode on the customer records.
		''' </summary>
		Property ContractBillAddressId As Long

		Property ContractBillAddressTypeCode As ICode

		Property ContractBillAddressTypeCodeString As String

		''' <summary>
		''' These are two separate Long contract ids, while LinkedContractInfo returns a single
		''' contract object.
		''' </summary>
		Property LinkedToContractId As Long
		Property LinkedFromContractId As Long

		Property Comments As String

		Property MakeBillCustomerAsAgencyCustomer As Boolean

		''' <summary>
		''' This is the read-only Double counterpart of the settable Decimal EarnedPages.
		''' </summary>
		ReadOnly Property CalculatedEarnedPages() As Double

		'*****************************************************************************************************************************
		'Show linked contract details on Advertising contract screen
		'*****************************************************************************************************************************
		ReadOnly Property LinkedContractInfo As IAdvertisingContract
		'*****************************************************************************************************************************
		'Show billing customer label value on Advertising contract screen
		'*****************************************************************************************************************************
		ReadOnly Property ContractAddressInfo As CALNENIX.API.CustomerInfo.ICustomerAddressDetail

		'*****************************************************************************************************************************
		'Advertising contract sales reps
		'*****************************************************************************************************************************
		ReadOnly Property SalesReps As IAdvertisingContractSalesReps

		'*****************************************************************************************************************************
		'Purchase analysis
		'*****************************************************************************************************************************
		Readonly Property ContractPurchaseAnalysis As IPurchaseAnalysis
		'**********************************************************************************
		'Show Agency name on advertising invoice entry screen
		'**********************************************************************************
		ReadOnly Property AgencyName As String

		'*****************************************************************************************************************************
		'Advertising rate card year
		'*****************************************************************************************************************************
		Property RateCardYearCode As ICode
		''' <summary>
		''' CopyContract takes the rate card year as a String, which matches this form rather than
		''' the ICode.
		''' </summary>
		Property RateCardYearCodeString As String

		'**************************************************************************************************************************************
		'Advertising contract side detail
		'**************************************************************************************************************************************
		ReadOnly Property OrderAdvertisingARDetails As IOrderAdvertisingARDetailViewList

		'*****************************************************************************************************************************
		'Advertising contract grouping details
		'*****************************************************************************************************************************
		Property DesignatedPrimaryContract As Boolean

		''' <summary>
		''' LinkedContracts returns a whole IAdvertisingContracts collection, while
		''' DesignatedPrimaryContractInfo returns one contract, alongside the settable
		''' DesignatedPrimaryContract flag.
		''' </summary>
		ReadOnly Property LinkedContracts As IAdvertisingContracts

		ReadOnly Property DesignatedPrimaryContractInfo As IAdvertisingContract

		'*****************************************************************************************************************************
		'Actual frequency count 
		'*****************************************************************************************************************************
		Property ActualTotalGroupContractsFrequency As Decimal

		'*****************************************************************************************************************************
		'check for linked contract exist already 
		'*****************************************************************************************************************************
		ReadOnly Property IsLinkedContractExist As Boolean

		'*****************************************************************************************************************************
		' Advertiser Name
		'*****************************************************************************************************************************
		ReadOnly Property AdvertiserName As String


		''' <summary>
		''' Takes the primary contract's Long id and returns a Boolean, which is the only outcome
		''' this call reports, so callers need to check it.
		''' </summary>
		Function LinkContractToGroupAndSave(ByVal PrimaryContractId As Long) As Boolean

		''' <summary>
		''' Uses the same Long primary id parameter and Boolean result as
		''' LinkContractToGroupAndSave.
		''' </summary>
		Function DeLinkContractFromGroupAndSave(ByVal PrimaryContractId As Long) As Boolean

#End Region

	End Interface


	Partial Public Interface IAdvertisingContractContact
		Inherits IBusinessObject

		''' <summary>
		''' ContractContactId is the only parameter of IAdvertisingContractContacts.Fill.
		''' </summary>
		Property ContractContactId As Long

		Property ContractId As Long

		Property ContactTypeCode As ICode

		Property ContactTypeCodeString As String

		Property ContactName As String

		Property ContactPhone As String

		Property ContactFax As String

		Property ContactEmailAddress As String

		Property ContactAddress As String

		ReadOnly Property AddedBy As String

		ReadOnly Property AddedOn As Date

		ReadOnly Property ChangedBy As String

		ReadOnly Property ChangedOn As Date

		ReadOnly Property ConcurrencyId As Long

		Property PrimaryContactFlag As Boolean

	End Interface

	'*************************************************************************
	'This interface should be used only for performance readonly purposes
	'Example UI code to populate dropdown
	'*************************************************************************
	Partial Public Interface IAdvertisingContractContacts
		Inherits IBusinessObjectCollection
		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingContractContact
		Function CreateNew() As IAdvertisingContractContact
		Function AddNew() As IAdvertisingContractContact
		Function Add(ByVal Item As IAdvertisingContractContact) As Integer
		Sub Remove(ByVal Item As IAdvertisingContractContact)

		Shadows Sub Fill(ByVal ContractContactId As Long)
	End Interface


	Partial Public Interface IAdvertisingContractMedia
		Inherits IBusinessObject


		''' <summary>
		''' ContractMediaId, ContractId, MediaCode, OrganizationId and OrganizationUnitId are, in
		''' this order, the five parameters of IAdvertisingContractMediaList.Fill.
		''' </summary>
		Property ContractMediaId As Long

		Property ContractId As Long

		Property MediaCode As String
		Property OrganizationId As String

		Property OrganizationUnitId As String

		Property MediaDescription As String

		ReadOnly Property AddedBy As String

		ReadOnly Property AddedOn As Date

		ReadOnly Property ChangedBy As String

		ReadOnly Property ChangedOn As Date

		ReadOnly Property ConcurrencyId As Long

		''' <summary>
		''' Media returns the IAdvertisingMedia object, while MediaCode and MediaDescription stay as
		''' plain Strings on the row.
		''' </summary>
		ReadOnly Property Media As IAdvertisingMedia

	End Interface

	'*************************************************************************
	'This interface should be used only for performance readonly purposes
	'Example UI code to populate dropdown
	'*************************************************************************
	Partial Public Interface IAdvertisingContractMediaList
		Inherits IBusinessObjectCollection
		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingContractMedia
		Function CreateNew() As IAdvertisingContractMedia
		Function AddNew() As IAdvertisingContractMedia
		Function Add(ByVal Item As IAdvertisingContractMedia) As Integer
		Sub Remove(ByVal Item As IAdvertisingContractMedia)
		Shadows Sub Fill(ByVal ContractMediaId As Long, ByVal ContractId As Long, ByVal MediaCode As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)
	End Interface

	Partial Public Interface IAdvertisingContractView
		Inherits IBusinessObject
		''' <summary>
		''' View properties are read-only except CurrentContractId, LinkedContractId and
		''' PrimaryGroupContractFlag, which callers can set.
		''' </summary>
		ReadOnly Property ContractId As Long
		ReadOnly Property AdvertiserMasterCustomerId As String
		ReadOnly Property AdvertiserSubCustomerId As Integer
		ReadOnly Property Advertiserlastfirstname As String
		ReadOnly Property Advertisername As String
		ReadOnly Property AgencyMasterCustomerId As String
		ReadOnly Property AgencySubCustomerId As Integer
		ReadOnly Property Agencyname As String
		ReadOnly Property EffectiveDate As Date
		ReadOnly Property ExpirationDate As Date
		ReadOnly Property ContractStatusCode As ICode
		ReadOnly Property ContractStatusCodeString As String

		''' <summary>
		''' The view spells the bill-to role BillTo, while IAdvertisingContract uses Bill for the
		''' same ids.
		''' </summary>
		ReadOnly Property BillToMasterCustomerID As String
		ReadOnly Property BillToSubCustomerId As Integer
		ReadOnly Property BillToCustomerName As String
		'*****************************************************************************************************************************
		'Show the current contract, linked contract details on Advertising contract screen
		'*****************************************************************************************************************************
		Property CurrentContractId() As Long
		Property LinkedContractId As Long
		'*****************************************************************************************************************************
		'Define if current contract group primary contract
		'*****************************************************************************************************************************
		Property PrimaryGroupContractFlag As Boolean

		ReadOnly Property OrganizationId As String
		ReadOnly Property OrganizationUnitId As String

	End Interface

	Partial Public Interface IAdvertisingContractViewList
		Inherits IBusinessObjectCollection
		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingContractView
		Function CreateNew() As IAdvertisingContractView
		Function AddNew() As IAdvertisingContractView
		Function Add(ByVal Item As IAdvertisingContractView) As Integer
		Sub Remove(ByVal Item As IAdvertisingContractView)
		Shadows Sub Fill(ByVal ContractId As Long)
	End Interface

	Partial Public Interface IAdvertisingContracts
		Inherits IBusinessObjectCollection

		''' <summary>
		''' The Shadows Default indexer returns IAdvertisingContract, so contracts(i) needs no cast.
		''' </summary>
		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingContract

		Function CreateNew() As IAdvertisingContract

		Function AddNew() As IAdvertisingContract

		Function Add(ByVal Item As IAdvertisingContract) As Integer

		Sub Remove(ByVal Item As IAdvertisingContract)

		Shadows Sub Fill(ByVal ContractId As Long)

		''' <summary>
		''' Parameters run as follows: the source contract, three copy flags (sales reps, contacts,
		''' media), then the advertiser, agency and bill-to id pairs. That order differs from the
		''' advertiser, bill, agency order of the contract properties. Rate structure, rate code,
		''' rate card year, web rate code and contract class are passed as Strings matching the
		''' String properties, and the last parameter is a Long contract id.
		''' </summary>
		Function CopyContract(ByVal oSourceContract As IAdvertisingContract, ByVal boolCopySalesReps As Boolean, ByVal boolCopyContacts As Boolean, ByVal boolCopyMedia As Boolean, ByVal strAdvertiserMasterCustomerId As String, ByVal intAdvertiserSubCustomerId As Integer, ByVal strAgencyMasterCustomerId As String, ByVal intAgencySubCustomerId As Integer, ByVal strBillToMasterCustomerId As String, ByVal intBillToSubCustomerId As Integer, ByVal strRateStructure As String, ByVal strRateCode As String, ByVal strRateCardYear As String, ByVal strWebRateCode As String, ByVal strContractClass As String, ByVal lngContractId As Long) As IAdvertisingContract
	End Interface

End Namespace
