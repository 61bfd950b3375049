Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo


Namespace AdvertisingInfo
	Partial Public Interface IAdvertisingCustomer
		Inherits IBusinessObject

#Region " Properties "

		#Region " Class Properties "

		''' <summary>
		''' Names the advertiser together with SubCustomerId. IAdvertisingCustomers.Fill takes the
		''' same pair in the same order.
		''' </summary>
		Property MasterCustomerId As String
		Property SubCustomerId As Integer
		''' <summary>
		''' Class and status codes come as ICode and as String, and both are settable.
		''' </summary>
		Property AdvertiserClassCode As ICode
		Property AdvertiserClassCodeString As String
		Property AdvertiserStatusCode As ICode
		Property AdvertiserStatusCodeString As String
		''' <summary>
		''' Date value type: an unset value reads as 1/1/0001, never Nothing.
		''' </summary>
		Property AdvertiserStatusDate As Date
		Property DirectoryName As String
		Property DirectoryDescription As String
		''' <summary>
		''' The primary agency is stored as a master/sub id pair, and both halves are needed to name
		''' one customer.
		''' </summary>
		Property PrimaryAgencyMasterCustomerId As String
		Property PrimaryAgencySubCustomerId As Integer
		''' <summary>
		''' Advertiser-level flag. Each contract carries its own GiveAgencyDiscountFlag as well.
		''' </summary>
		Property GiveAgencyDiscountFlag As Boolean
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As Date
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As Date
		ReadOnly Property ConcurrencyId As Long


#End Region

#Region " Customer Address Properties "

		''' <summary>
		''' Long address id, which is 0 when never set, paired with its type code.
		''' </summary>
		Property CustomerAddressId As Long
		Property AddressTypeCode As ICode
		Property AddressTypeCodeString As String

		#End Region


#Region " CHILD Objects "

		'<summary>
		'  Gets the advertisements associated with an advertiser.
		'</summary>
		ReadOnly Property Advertisements As IAdvertisements

#End Region

#Region " Customer object "

		'<summary>
		'  Gets the customer object associated with this advertiser.
		'</summary>
		ReadOnly Property Customer As CALNENIX.API.CustomerInfo.ICustomer

#End Region

#Region " Primary Agency Customer and Contract Properties "

		'<summary>
		'  Gets the primary advertising agency customer.
		'</summary>
		ReadOnly Property PrimaryAgencyCustomer As CALNENIX.API.CustomerInfo.ICustomer

		'<summary>
		'  Gets the contracts associated with an advertiser.
		'</summary>
		ReadOnly Property Contracts As IAdvertisingContracts

#End Region

#Region " Comments Property "

		'<summary>
		'  Gets/sets a value containing the advertiser's comments.
		'</summary>
		Property Comments As String

#End Region

#Region " Primary Advertising Customer Contact Property "

		'<summary>
		'  Gets/sets a value indicating the primary advertising customer contact.
		'</summary>
		Property PrimaryAdvertisingContactMasterCustomerId As String

		'<summary>
		'  Gets/sets a value indicating the primary advertising customer contact.
		'</summary>
		Property PrimaryAdvertisingContactSubCustomerId As Integer

#End Region

#Region " Primary Agency Customer Contact Property "

		'<summary>
		'  Gets/sets a value indicating the primary agency customer contact.
		'</summary>
		Property PrimaryAgencyContactMasterCustomerId As String

		'<summary>
		'  Gets/sets a value indicating the primary agency customer contact.
		'</summary>
		Property PrimaryAgencyContactSubCustomerId As Integer

#End Region

#Region " Primary Advertising Customer Contact Object "

		'<summary>
		'  Gets the primary advertising customer contact object.
		'</summary>
		ReadOnly Property PrimaryAdvertisingContactCustomer As CALNENIX.API.CustomerInfo.ICustomer

#End Region

#Region " Primary Agency Customer Contact Object "

		'<summary>
		'  Gets the primary agency customer contact object.
		'</summary>
		ReadOnly Property PrimaryAgencyContactCustomer As CALNENIX.API.CustomerInfo.ICustomer

		'*****************************************************************************************************************************
		'Customer address header detail
		'*****************************************************************************************************************************
		ReadOnly Property AddressDetailInfo As CALNENIX.API.CustomerInfo.ICustomerAddressDetail

		'********************************************************************************************************
		' Address label
		'********************************************************************************************************
		ReadOnly Property AddressLabel As String

		''' <summary>
		''' Takes no arguments and returns nothing, so callers get no success result from it.
		''' </summary>
		Sub CopyCustomerDirectoryDescription()

#End Region


#End Region

	End Interface

	'*************************************************************************
	'This interface should be used only for performance read
	'Example UI code to populate dropdown
	'*************************************************************************

	Partial Public Interface IAdvertisingCustomers
		Inherits IBusinessObjectCollection

		''' <summary>
		''' Shadows the base indexer, so index through this interface to get typed items.
		''' </summary>
		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingCustomer

		Function CreateNew() As IAdvertisingCustomer

		Function AddNew() As IAdvertisingCustomer

		Function Add(ByVal Item As IAdvertisingCustomer) As Integer

		Sub Remove(ByVal Item As IAdvertisingCustomer)

		''' <summary>
		''' Both id halves are required. An Integer sub id left unset is passed as 0.
		''' </summary>
		Shadows Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)

	End Interface


	Partial Public Interface IAdvertisingCustomerCompetitorAd
		Inherits IBusinessObject

		''' <summary>
		''' Competitor ad key. IAdvertisingCustomerCompetitorAds.Fill takes this id alone.
		''' </summary>
		Property AdvertisingCustomerCompetitorAdId As Long

		''' <summary>
		''' Customer this competitor ad is recorded against, given as a master/sub id pair.
		''' </summary>
		Property MasterCustomerId As String

		Property SubCustomerId As Integer

		''' <summary>
		''' The journal code is held as ICode and String here, while IAdvertisingCompetitorJournal
		''' keys on a plain String.
		''' </summary>
		Property CompetitorJournalCode As ICode

		Property CompetitorJournalCodeString As String

		''' <summary>
		''' Date value type: an unset value reads as 1/1/0001.
		''' </summary>
		Property JournalIssueDate As Date

		Property AdTypeSizeDescription As String

		Property PremiumPositionDescription As String

		''' <summary>
		''' AdPage is a String, so pages compare as text: "10" sorts before "9".
		''' </summary>
		Property AdPage As String

		Property Comments As String

		ReadOnly Property AddedBy As String

		ReadOnly Property AddedOn As Date

		ReadOnly Property ChangedBy As String

		ReadOnly Property ChangedOn As Date

		ReadOnly Property ConcurrencyId As Long

		ReadOnly Property AdvertiserInfo As CALNENIX.API.CustomerInfo.ICustomer

	End Interface


	'********************************************************************************************
	'This interface for performance read only purposes for showing Competitor 
	'ads on advertising customer screen
	'********************************************************************************************

	Partial Public Interface IAdvertisingCustomerCompetitorAds
		Inherits IBusinessObjectCollection

		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingCustomerCompetitorAd

		Function CreateNew() As IAdvertisingCustomerCompetitorAd

		Function AddNew() As IAdvertisingCustomerCompetitorAd

		Function Add(ByVal Item As IAdvertisingCustomerCompetitorAd) As Integer

		Sub Remove(ByVal Item As IAdvertisingCustomerCompetitorAd)

		Shadows Sub Fill(ByVal AdvertisingCustomerCompetitorAdId As Long)

	End Interface
End Namespace
