' Declares the contracts for four advertising lookup records (ad color web media, ad size, ad
' type, competitor journal), each paired with a typed collection. Every record has a String code,
' a description, settable flags, read-only audit fields and a read-only child collection. Each
' collection re-declares the inherited indexer and Fill with Shadows, so callers get the specific
' record type back and pass the record's code to Fill.
Imports CALNENIX.API.Core


Namespace AdvertisingInfo
	Partial Public Interface IAdvertisingAdColorWebmedia
		Inherits IBusinessObject

		''' <summary>
		''' The String code is the record's key in this contract, and the list's Fill takes a
		''' parameter of the same name and type.
		''' </summary>
		Property AdColorWebmediaCode As String
		Property [Description] As String
		''' <summary>
		''' The print, web and all-products flags are three independent settable Booleans; nothing
		''' here derives one from the others.
		''' </summary>
		Property EnableForPrintProductFlag As Boolean
		Property EnableForWebProductFlag As Boolean
		Property EnableForAllProductsFlag As Boolean
		Property ActiveFlag As Boolean
		''' <summary>
		''' Audit and concurrency values are read-only, so callers can read them but cannot assign
		''' them through this interface.
		''' </summary>
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As Date
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As Date
		ReadOnly Property ConcurrencyId As Long
		''' <summary>
		''' Products is read-only, so the collection reference cannot be replaced through this
		''' interface.
		''' </summary>
		ReadOnly Property Products As IAdvertisingProducts
	End Interface

	'*************************************************************************
	'This interface should be used only for performance readonly purposes
	'Example UI code to populate dropdown
	'*************************************************************************

	Partial Public Interface IAdvertisingAdColorWebmediaList
		Inherits IBusinessObjectCollection
		''' <summary>
		''' Shadows hides the inherited indexer, and Default makes this the default property, so
		''' list(i) returns an IAdvertisingAdColorWebmedia without a cast.
		''' </summary>
		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingAdColorWebmedia
		Function CreateNew() As IAdvertisingAdColorWebmedia
		Function AddNew() As IAdvertisingAdColorWebmedia
		Function Add(ByVal Item As IAdvertisingAdColorWebmedia) As Integer
		Sub Remove(ByVal Item As IAdvertisingAdColorWebmedia)
		''' <summary>
		''' Shadows hides any inherited Fill of the same name, so on this interface Fill takes a
		''' color web media code.
		''' </summary>
		Shadows Sub Fill(ByVal AdColorWebmediaCode As String)
	End Interface

	Partial Public Interface IAdvertisingAdSize
		Inherits IBusinessObject
		Property AdSizeCode As String
		Property [Description] As String
		''' <summary>
		''' Decimal rather than Double, so a percentage keeps exact decimal digits; for example,
		''' 12.5 stays exactly 12.5.
		''' </summary>
		Property AdSizePercent As Decimal
		Property EnableForPrintProductFlag As Boolean
		Property EnableForWebProductFlag As Boolean
		Property EnableForAllProductsFlag As Boolean
		Property ActiveFlag As Boolean
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As Date
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As Date
		ReadOnly Property ConcurrencyId As Long
		ReadOnly Property Products As IAdvertisingProducts
		''' <summary>
		''' Long, so frequency credit is a whole-number quantity, unlike the Decimal AdSizePercent.
		''' </summary>
		Property FrequencyCreditQuantity As Long
	End Interface

	'*************************************************************************
	'This interface should be used only for performance readonly purposes
	'Example UI code to populate dropdown
	'*************************************************************************
	Partial Public Interface IAdvertisingAdSizes
		Inherits IBusinessObjectCollection
		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingAdSize
		Function CreateNew() As IAdvertisingAdSize
		Function AddNew() As IAdvertisingAdSize
		Function Add(ByVal Item As IAdvertisingAdSize) As Integer
		Sub Remove(ByVal Item As IAdvertisingAdSize)
		Shadows Sub Fill(ByVal AdSizeCode As String)
	End Interface

	Partial Public Interface IAdvertisingAdType
		Inherits IBusinessObject
		Property AdTypeCode As String
		Property [Description] As String
		Property EnableForPrintProductFlag As Boolean
		Property EnableForWebProductFlag As Boolean
		Property EnableForAllProductsFlag As Boolean
		Property ActiveFlag As Boolean
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As Date
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As Date
		ReadOnly Property ConcurrencyId As Long
		ReadOnly Property Products As IAdvertisingProducts
		''' <summary>
		''' Only the ad type record carries this extra flag.
		''' </summary>
		Property IncludeInDisplayAdPageCountFlag As Boolean
	End Interface

	'*************************************************************************
	'This interface should be used only for performance readonly purposes
	'Example UI code to populate dropdown
	'*************************************************************************
	Partial Public Interface IAdvertisingAdTypes
		Inherits IBusinessObjectCollection
		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingAdType
		Function CreateNew() As IAdvertisingAdType
		Function AddNew() As IAdvertisingAdType
		Function Add(ByVal Item As IAdvertisingAdType) As Integer
		Sub Remove(ByVal Item As IAdvertisingAdType)
		Shadows Sub Fill(ByVal AdTypeCode As String)
	End Interface

	Partial Public Interface IAdvertisingCompetitorJournal
		Inherits IBusinessObject
		Property [Description] As String
		Property ActiveFlag As Boolean
		Property Comments As String
		''' <summary>
		''' Here the journal code is a plain String, while IAdvertisingCustomerCompetitorAd holds
		''' the same code as an ICode plus a String form.
		''' </summary>
		Property CompetitorJournalCode As String
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As Date
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As Date
		ReadOnly Property ConcurrencyId As Long
		''' <summary>
		''' Read-only child collection, typed with the competitor ad list declared beside
		''' IAdvertisingCustomerCompetitorAd.
		''' </summary>
		ReadOnly Property CompetitorAds As IAdvertisingCustomerCompetitorAds
	End Interface


	'*************************************************************************
	'This interface should be used only for performance readonly purposes
	'Example UI code to populate dropdown
	'*************************************************************************

	Partial Public Interface IAdvertisingCompetitorJournals
		Inherits IBusinessObjectCollection
		Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingCompetitorJournal
		Function CreateNew() As IAdvertisingCompetitorJournal
		Function AddNew() As IAdvertisingCompetitorJournal
		Function Add(ByVal Item As IAdvertisingCompetitorJournal) As Integer
		Sub Remove(ByVal Item As IAdvertisingCompetitorJournal)
		Shadows Sub Fill(ByVal CompetitorJournalCode As String)
	End Interface
End Namespace
