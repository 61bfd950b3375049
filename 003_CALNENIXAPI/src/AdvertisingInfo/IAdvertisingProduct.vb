Imports System.Data.SqlClient
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo


Namespace AdvertisingInfo
	''' <summary>
	''' The Advertising Product class provides access to all information pertinent for a product 
	''' that is associated with an Advertising Media.
	''' </summary>
	Public Interface IAdvertisingProduct
		Inherits IBusinessObject

		''' <summary>
		''' Gets or sets the product id of the product that is associated with the Advertising Product.
		''' </summary>
		Property ProductId As Long

		''' <summary>
		''' Gets or sets the value for the RequiresContractFlag property.
		''' </summary>
		Property RequiresContractFlag As Boolean

		''' <summary>
		''' Gets or sets the value for the IncludeInPgPlanFlag property.
		''' </summary>
		Property IncludeInPgPlanFlag As Boolean

		''' <summary>
		''' Gets or sets the value for the IncludeInPercentFeeFlag property.
		''' </summary>
		Property IncludeInPercentFeeFlag As Boolean

		''' <summary>
		''' Gets the user id that added the AdvertisingProduct record
		''' </summary>
		ReadOnly Property AddedBy As String

		''' <summary>
		''' Gets the system datestamp when the AdvertisingProduct record was added 
		''' </summary>
		ReadOnly Property AddedOn As Date

		''' <summary>
		''' Gets the user id that last modified the AdvertisingProduct record
		''' </summary>
		ReadOnly Property ChangedBy As String

		''' <summary>
		''' Gets the system datestamp when the AdvertisingProduct record was last modified
		''' </summary>
		ReadOnly Property ChangedOn As Date

		''' <summary>
		''' Gets the concurrency id.
		''' </summary>
		ReadOnly Property ConcurrencyId As Long

		''' <summary>
		''' Gets the ad size object
		''' </summary>
		ReadOnly Property AdSize As IAdvertisingAdSize

		''' <summary>
		''' Gets the Associated Product Info.
		''' </summary>
		ReadOnly Property AssociatedProductInfo As ProductInfo.IProduct

		''' <summary>
		''' Gets the ad type object
		''' </summary>
		ReadOnly Property AdType As IAdvertisingAdType

		''' <summary>
		''' Gets the WebMedia or print information as appropriate
		''' </summary>
		ReadOnly Property AdColorWebMediaInfo As IAdvertisingAdColorWebmedia

		''' <summary>
		''' Gets the premium position object
		''' </summary>
		ReadOnly Property AdPremiumPositionInfo As IAdvertisingPremiumPosition
		''' <summary>
		''' Gets or sets the associated product type code.
		''' </summary>
		Property AssociatedProductTypeCode As ICode

		''' <summary>
		''' Gets or sets the associated product type code string.
		''' </summary>
		Property AssociatedProductTypeCodeString As String


		''' <summary>
		''' Sets or gets the restricted sale quantity
		''' </summary>
		''' <value>Long</value>
		''' <returns>Long</returns>
		Property RestrictedSaleQuantity As Long

		''' <summary>
		''' Gets or sets the restricted sold quantity
		''' </summary>
		''' <value>Long</value>
		''' <returns>Long</returns>
		Property RestrictedSoldQuantity As Long

		''' <summary>
		''' Gets or sets the restricted remaining for sale quantity
		''' </summary>
		''' <value>Long</value>
		''' <returns>Long</returns>
		Property RestrictedRemainingForSaleQuantity As Long

		''' <summary>
		''' Gets or sets the ad type code object
		''' </summary>
		''' <value>Ad Type code object</value>
		''' <returns>Ad Type code object</returns>
		Property AdTypeCode As ICode

		''' <summary>
		''' Gets or sets the ad type code string
		''' </summary>
		''' <value>String</value>
		''' <returns>String</returns>
		Property AdTypeCodeString As String

		''' <summary>
		''' Gets or sets the ad size code object
		''' </summary>
		''' <value>Ad Size code object</value>
		''' <returns>Ad Size code object</returns>
		Property AdSizeCode As ICode

		''' <summary>
		''' Gets or sets the ad size code string 
		''' </summary>
		''' <value>String</value>
		''' <returns>String</returns>
		Property AdSizeCodeString As String

		''' <summary>
		''' Gets or sets the ad color webmedia code object
		''' </summary>
		''' <value>The ad color Webmedia code object</value>
		''' <returns>The ad color Webmedia code object</returns>
		Property AdColorWebmediaCode As ICode

		''' <summary>
		''' Gets or sets the ad color webmedia code string
		''' </summary>
		''' <value>String</value>
		''' <returns>String</returns>
		Property AdColorWebmediaCodeString As String

		''' <summary>
		''' Gets or sets the ad premium position code object
		''' </summary>
		''' <value>The ad premium position code object</value>
		''' <returns>The ad premium position code object</returns>
		Property AdPremiumPositionCode As ICode

		''' <summary>
		''' Gets or sets the ad premium position code string
		''' </summary>
		''' <value>String</value>
		''' <returns>String</returns>
		Property AdPremiumPositionCodeString As String


		''' <summary>
		''' Gets the Associated Parent Product.
		''' </summary>
		ReadOnly Property AssociatedParentProduct As String

		''' <summary>
		''' Gets the Associated Product Code.
		''' </summary>
		ReadOnly Property AssociatedProductCode As String

		''' <summary>
		''' Gets the Associated Product Short Name.
		''' </summary>
		ReadOnly Property AssociatedProductShortName As String

		''' <summary>
		''' Gets the Associated Product Status Code.
		''' </summary>
		ReadOnly Property AssociatedProductStatusCode As String

		''' <summary>
		''' Gets or sets the Invoice Rule code value.
		''' </summary>
		Property InvoiceRuleCode As ICode

		''' <summary>
		''' Gets or sets the Invoice Rule code string value.
		''' </summary>
		Property InvoiceRuleCodeString As String

		''' <summary>
		''' Gets or sets the use advertising rate card pricing flag.
		''' </summary>
		Property UseAdvertisingRateCardPricingFlag As Boolean

		''' <summary>
		''' Gets or sets the Report Sort Order
		''' </summary>
		''' <value>
		''' Long. Report Sort Order
		''' </value>
		''' <returns>
		''' Report Sort Order
		''' </returns>
		Property ReportSortOrder As Long

		''' <summary>
		''' Gets or sets the percent fee flag
		''' </summary>
		''' <value>
		''' Boolean. Percent Fee Flag value
		''' </value>
		''' <returns>
		''' Boolean Percent Fee Flag value
		''' </returns>
		Property PercentFeeFlag As Boolean

		''' <summary>
		''' Returns true if this product is a restricted sale quantity product.
		''' </summary>
		''' <value>
		'''  Boolean. True if this product is Restricted Sale.
		''' </value>
		ReadOnly Property IsARestrictedSaleQuantityProduct As Boolean

		''' <summary>
		''' Returns true if the Advertising Media Code that is specified is issue based.
		''' </summary>
		ReadOnly Property MediaIsIssueBased As Boolean


		''' <summary>
		''' Returns true if the Advertising Media Code that is specified is term based.
		''' </summary>
		ReadOnly Property MediaIsTermBased As Boolean

		''' <summary>
		''' Returns true if this product is a premium position product.
		''' </summary>
		ReadOnly Property IsPremiumPositionProduct As Boolean
		''' <summary>
		''' Gets the  Advertising Product Quantity By Issue ViewList property
		''' Provides access to the AdvertisingProductQuantityByIssueViewList collection  of this class
		''' </summary>
		''' <value>
		'''  The  Advertising Product Quantity By Issue ViewList object
		''' </value>
		''' <returns>
		'''  Advertising Product Quantity By Issue ViewList collection of return values
		''' </returns>
		ReadOnly Property AdvertisingProductQuantityByIssueViewList As IAdvertisingProductQuantityByIssueViewList
		''' <summary>
		''' Sets the product types for the current list of  Advertising Product Quantity By Issue ViewList collection.
		''' </summary>
		Sub SetProductTypeCodeFilter()

		''' <summary>
		'''  Filters the current list of the  Advertising Product Quantity By Issue ViewList collection.
		''' </summary>
		Sub FilterAdvertisingProductQuantityByIssueViewList(ByVal Volume As String,
																			ByVal SupplementSeq As String,
																			ByVal FromDate As DateTime,
																			ByVal ToDate As DateTime,
																			ByVal FulFilled As String,
																			ByVal AvailableForSale As String)
		''' <summary>
		'''  Gets the filtered  Advertising Product Quantity By Issue ViewList collection.
		''' </summary>
		''' <value>
		'''  Advertising Product Quantity By Issue ViewList collection filtered by user supplied parameters.
		''' </value>
		''' <returns>
		'''  Advertising Product Quantity By Issue ViewList collection filtered by user supplied parameters.
		''' </returns>
		ReadOnly Property FilteredAdvertisingProductQuantityByIssueViewList As IAdvertisingProductQuantityByIssueViewList

		''' <summary>
		''' Gets a list of the volumes that are available for sale.
		''' </summary>
		''' <value>
		''' Volume Code List
		''' </value>
		''' <returns>
		''' Volume Code List
		''' </returns>
		ReadOnly Property VolumeCodeList As Core.ICodeList

		''' <summary>
		''' Gets a list of the supplements that are available for sale.
		''' </summary>
		''' <value>
		''' Supplement Code List
		''' </value>
		''' <returns>
		''' Supplement Code List
		''' </returns>
		ReadOnly Property SupplementCodeList As Core.ICodeList


	End Interface
End Namespace
