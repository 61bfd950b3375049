Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo


Namespace AdvertisingInfo
	Partial Public Interface IAdvertisingAgencyCustomer
		Inherits IBusinessObject

#Region " Properties "


#Region " Class Properties "

		''' <summary>
		''' Names the agency together with SubCustomerId. IAdvertisingAgencyCustomers.Fill takes
		''' this same pair, in this order.
		''' </summary>
		Property MasterCustomerId As String
		Property SubCustomerId As Integer
		''' <summary>
		''' Each code comes as an ICode and as its String form, and both have setters.
		''' </summary>
		Property AgencyClassCode As ICode
		Property AgencyClassCodeString As String
		Property AgencyStatusCode As ICode
		Property AgencyStatusCodeString As String
		''' <summary>
		''' Date value type: it cannot hold Nothing, and an unset value reads as 1/1/0001.
		''' </summary>
		Property AgencyStatusDate As Date
		''' <summary>
		''' This discount override is a separate property from OverrideAgencyCommissionPercent.
		''' </summary>
		Property OverrideAgencyDiscountPercent As Decimal
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As Date
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As Date
		ReadOnly Property ConcurrencyId As Long


#End Region


#Region " Customer Address Properties "

		''' <summary>
		''' Long address id, which is 0 when never set.
		''' </summary>
		Property CustomerAddressId As Long
		Property AddressTypeCode As ICode
		Property AddressTypeCodeString As String

#End Region


#Region " CHILD Objects "

		'<summary>
		'  Gets the advertisements associated with an agency.
		'</summary>
		ReadOnly Property Advertisements As IAdvertisements

		'<summary>
		'  Gets the contracts associated with an agency.
		'</summary>
		ReadOnly Property Contracts As IAdvertisingContracts

#End Region


#Region " Comments Property "

		'<summary>
		'  Gets/sets a value containing the advertising agency's comments.
		'</summary>
		Property Comments As String

#End Region


#Region " Customer object "

		'<summary>
		'  Gets the customer object associated with this advertising agency.
		'</summary>
		ReadOnly Property CustomerInfo As CALNENIX.API.CustomerInfo.ICustomer

#End Region


#Region " Agency Override Discount or Commission % Properties "

		'<summary>
		'  Gets/sets a value indicating the override agency commission percent.
		'  This percent is used in place of the agency class code commission percent.
		'</summary>
		Property OverrideAgencyCommissionPercent As Decimal

#End Region


#Region " Associated Objects "

		'<summary>
		'  Returns all associated Ad Agency Advertisers (advertisers linked to agency)
		'</summary>
		ReadOnly Property AdAgencyAdvertisers() As CALNENIX.API.CustomerInfo.ICustomers

#End Region

		ReadOnly Property CustomerRelationships As CALNENIX.API.CustomerInfo.ICustomerRelationships

		'*****************************************************************************************************************************
		'Customer address header detail
		'*****************************************************************************************************************************
		ReadOnly Property AddressDetailInfo As ICustomerAddressDetail

		'********************************************************************************************************
		' Address label
		'********************************************************************************************************
		ReadOnly Property AddressLabel As String

#End Region

	End Interface

	'*************************************************************************
	'This interface should be used only for performance read
	'Example UI code to populate dropdown
	'*************************************************************************

	Partial Public Interface IAdvertisingAgencyCustomers
		Inherits IBusinessObjectCollection
		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingAgencyCustomer
		Function CreateNew() As IAdvertisingAgencyCustomer
		Function AddNew() As IAdvertisingAgencyCustomer
		Function Add(ByVal Item As IAdvertisingAgencyCustomer) As Integer
		Sub Remove(ByVal Item As IAdvertisingAgencyCustomer)

		''' <summary>
		''' Both halves of the id are required; an Integer sub id left unset is passed as 0.
		''' </summary>
		Shadows Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)
	End Interface
End Namespace
