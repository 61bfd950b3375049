Imports System.Data.SqlClient
Imports CALNENIX.API.Core

Namespace AdvertisingInfo
	''' <summary>
	''' Advertising Media List collection class
	''' </summary>
	Public Interface IAdvertisingMediaList
		Inherits IBusinessObjectCollection

		''' <summary>
		''' Default indexer, so callers can write list(i); each item is typed as IAdvertisingMedia,
		''' the same type CopyAdvertisingMedia takes and returns.
		''' </summary>
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingMedia
		''' <summary>
		''' CreateNew and AddNew both return IAdvertisingMedia, so new items are typed the same as
		''' those the indexer returns.
		''' </summary>
		Function CreateNew() As IAdvertisingMedia
		Function AddNew() As IAdvertisingMedia
		Function Add(ByVal Item As IAdvertisingMedia) As Integer
		''' <summary>
		''' Remove takes the item object, not an index, so the caller needs a reference from the
		''' indexer, Add or AddNew first.
		''' </summary>
		Sub Remove(ByVal Item As IAdvertisingMedia)
		''' <summary>
		''' Fills the collection
		''' </summary>
		''' <param name="OrganizationId">String. Organization id to use to fill the collection.</param>
		''' <param name="OrganizationUnitId">String. Organization unit id to use to fill the collection.</param>
		''' <param name="MediaCode">String. Media Code to use to fill the collection.</param>
		Sub Fill(ByVal OrganizationId As String,
						 ByVal OrganizationUnitId As String,
						 ByVal MediaCode As String)

		''' <summary>
		''' Creates and returns a copy of the IAdvertisingMedia object passed in with the 
		''' option of copying the AdvertisingProducts, AdvertisingPricing, AdvertisingGlAccounts
		''' </summary>
		Function CopyAdvertisingMedia(ByVal oSourceMedia As IAdvertisingMedia, ByVal MediaCode As String, ByVal MediaClassCode As String,
																	ByVal Description As String, ByVal LinkedProductId As Integer, ByVal LinkedParentProduct As String,
																	ByVal LinkedProductCode As String, ByVal LinkedProductShortName As String, ByVal LinkedProductSubsystem As String,
																	ByVal MediaTypeCode As String, ByVal InvoiceRuleCode As String,
																	ByVal CopyMediaProducts As Boolean, ByVal CopyProductPricing As Boolean,
																	ByVal CopyProductGlAccounts As Boolean, ByVal CopyMediaContacts As Boolean) As IAdvertisingMedia
	End Interface
End Namespace
