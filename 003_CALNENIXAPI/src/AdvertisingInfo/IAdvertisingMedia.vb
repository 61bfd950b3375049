Imports System.Data.SqlClient
Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    ''' <summary>
    ''' The Advertising Media class handles all functionality for Advertising Media.
    ''' </summary>
    Public Interface IAdvertisingMedia
        Inherits IBusinessObject

        ''' <summary>
        ''' Gets or sets the organization id associated with the Advertising Media
        ''' </summary>
        Property OrganizationId As String

        ''' <summary>
        ''' Gets or sets the organization unit id associated with the Advertising Media
        ''' </summary>
        Property OrganizationUnitId As String

        ''' <summary>
        ''' Gets or sets the active flag that determines whether the Advertising Media is active.
        ''' </summary>
        Property ActiveFlag As Boolean

        ''' <summary>
        ''' Gets or sets the description of the Advertising Media
        ''' </summary>
        Property Description As String

        ''' <summary>
        ''' Gets or sets the product id to link to the Advertising Media
        ''' </summary>
        Property LinkedProductId As Long

        ''' <summary>
        ''' Gets or sets the parent product name to link to the Advertising Media
        ''' </summary>
        Property LinkedParentProduct As String

        ''' <summary>
        ''' Gets or sets the product code to link to the Advertising Media
        ''' </summary>
        Property LinkedProductCode As String

        ''' <summary>
        ''' Gets or sets the product subsystem to link to the Advertising Media
        ''' </summary>
        Property LinkedProductSubsystem As String

        ''' <summary>
        ''' Gets or sets the media type code associated with the Advertising Media
        ''' </summary>
        Property MediaTypeCode As ICode

        ''' <summary>
        ''' Gets or sets the media type code string associated with the Advertising Media
        ''' </summary>
        Property MediaTypeCodeString As String

        ''' <summary>
        ''' Gets or sets the media class code associated with the Advertising Media
        ''' </summary>
        Property MediaClassCode As ICode

        ''' <summary>
        ''' Gets or sets the media class code string associated with the Advertising Media
        ''' </summary>
        Property MediaClassCodeString As String

        ''' <summary>
        ''' Gets or sets the invoice rule code associated with the Advertising Media
        ''' </summary>
        Property InvoiceRuleCode As ICode

        ''' <summary>
        ''' Gets or sets the invoice rule code string associated with the Advertising Media
        ''' </summary>
        Property InvoiceRuleCodeString As String

        ''' <summary>
        ''' Gets or sets the available to invoice date associated with the Advertising Media
        ''' </summary>
        Property AvailableToInvoiceDate As Date

        ''' <summary>
        ''' Gets or sets the publisher's master customer id
        ''' </summary>
        Property PublisherMasterCustomerId As String

        ''' <summary>
        ''' Gets or sets the publisher's sub customer id
        ''' </summary>
        Property PublisherSubCustomerId As Integer

        ''' <summary>
        ''' Gets the user id that added the AdvertisingMedia record
        ''' </summary>
        ReadOnly Property AddedBy As String

        ''' <summary>
        ''' Gets the system datestamp when the AdvertisingMedia record was added 
        ''' </summary>
        ReadOnly Property AddedOn As Date

        ''' <summary>
        ''' Gets the user id that last modified the AdvertisingMedia record
        ''' </summary>
        ReadOnly Property ChangedBy As String

        ''' <summary>
        ''' Gets the system datestamp when the AdvertisingMedia record was last modified
        ''' </summary>
        ReadOnly Property ChangedOn As Date

        ''' <summary>
        ''' Gets the concurrency id.
        ''' </summary>
        ReadOnly Property ConcurrencyId As Long

        ''' <summary>
        ''' Gets or sets the linked product's short name associated with the Advertising Media
        ''' </summary>
        Property LinkedProductShortName As String

        ''' <summary>
        ''' Gets or sets a flag that determines whether contract or no contract is required for the Advertising Media.
        ''' </summary>
        Property RequiresContractFlag As Boolean

        ''' <summary>
        ''' Stores the Advertising Contract Media list.
        ''' </summary>
        ReadOnly Property ContractMediaList As IAdvertisingContractMediaList

        ''' <summary>
        ''' Stores the Advertising Media Contacts
        ''' </summary>
        ReadOnly Property Contacts As IAdvertisingMediaContacts

        ''' <summary>
        ''' Gets or sets the media code associated with the Advertising Media
        ''' </summary>
        Property MediaCode As String

        ''' <summary>
        ''' Gets the linked product info.
        ''' </summary>
        ReadOnly Property LinkedProductInfo As CALNENIX.API.ProductInfo.IProduct

        ''' <summary>
        ''' Gets the publisher info.
        ''' </summary>
        ReadOnly Property PublisherInfo As CALNENIX.API.CustomerInfo.ICustomer

        ''' <summary>
        ''' Gets the products info associated with the current media.
        ''' </summary>
        ReadOnly Property ProductInfo As CALNENIX.API.ProductInfo.IProducts

        ''' <summary>
        ''' Gets the order details that are related to this media.
        ''' </summary>
        ReadOnly Property OrdersRelatedToThisMediaInfo As OrderInfo.IOrderDetails

        ''' <summary>
        ''' Determines whether the matching  Advertising Media Product is active.
        ''' </summary>
        Property IsAdvProductToBeFetchedActive As Boolean

        ''' <summary>
        ''' Determines whether the matching  Advertising Media Product is not expired.
        ''' </summary>
        Property IsProductToBeFetchedNotExpired As Boolean

        ''' <summary>
        ''' Gets the Advertising Media Products.
        ''' </summary>
        ReadOnly Property AdvertisingProductsInfo As CALNENIX.API.ProductInfo.IProducts

        ''' <summary>
        ''' Gets or sets the value for the Auto Add To New Contract Flag.
        ''' </summary>
        Property AutoAddToNewContractFlag As Boolean

        ''' <summary>
        ''' Gets or sets the Ad Space Close Date value.
        ''' </summary>
        Property AdSpaceCloseDate As Date

        ''' <summary>
        ''' Gets or sets the Digital File Due Date value.
        ''' </summary>
        Property DigitalFileDueDate As Date

        ''' <summary>
        ''' Gets or sets the Art Due Date value.
        ''' </summary>
        Property ArtDueDate As Date

        ''' <summary>
        ''' Gets or sets the Copy Due Date value.
        ''' </summary>
        Property CopyDueDate As Date

        ''' <summary>
        ''' Gets or sets the Camera Ready Due Date value.
        ''' </summary>
        Property CameraReadyDueDate As Date

        ''' <summary>
        ''' Property that stores the total number of Pages
        ''' </summary>
        ''' <value>
        ''' Property value
        ''' </value>
        ''' <returns>
        ''' The total number of Pages for an Advertising Media
        ''' </returns>
        Property Pages As Integer

        ''' <summary>
        ''' Property that stores the start page
        ''' </summary>
        ''' <value>
        ''' Property value
        ''' </value>
        ''' <returns>
        ''' The start page for an Advertising Media
        ''' </returns>
        Property StartPage As Integer

        ''' <summary>
        ''' Gets or sets the advertising pages
        ''' </summary>
        Property AdvertisingPages As Integer


        ''' <summary>
        ''' Gets or sets the Days Before Start Web Ad Material Due
        ''' </summary>
        ''' <value>
        ''' Days Before Start Web Ad Material Due
        ''' </value>
        ''' <returns>
        ''' Days Before Start Web Ad Material Due for this product
        ''' </returns>
        Property DaysBeforeStartWebAdMaterialDue As Integer

        ''' <summary>
        ''' Gets or sets the advertising display ad pages
        ''' </summary>
        Property AdvertisingDisplayAdPages As Integer

        ''' <summary>
        ''' Gets or sets the advertising classified ad pages
        ''' </summary>
        Property AdvertisingClassifiedAdPages As Integer
        ''' <summary>
        ''' Gets or sets the Internet Media Flag
        ''' </summary>
        ''' <value>
        ''' Internet media flag value
        ''' </value>
        ''' <returns>
        ''' Internet media flag value
        ''' </returns>
        Property InternetMediaFlag As Boolean
        ''' <summary>
        ''' Gets the SubscriptionIssues property
        ''' Provides access to the SubscriptionIssues collection of the class
        ''' </summary>
        ReadOnly Property SubscriptionIssues As SubscriptionInfo.ISubscriptionIssues
        ''' <summary>
        ''' Gets the value for the AdvertisingPurchaseAnalysis property.
        ''' </summary>
        ReadOnly Property AdvertisingMediaPurchaseAnalysis As Core.IPurchaseAnalysis
        ''' <summary>
        ''' Gets a analysis value for the Advertising Percent.
        ''' </summary>
        ReadOnly Property AdvertisingPercent As Decimal

        ''' <summary>
        ''' Gets the all advertising products for the current Media
        ''' </summary>
        ReadOnly Property AdvertisingProducts As ProductInfo.IProducts

		''' <summary>
		''' Gets or sets the classified Ad Units Per Page
		''' </summary>
		''' <value>
		''' Classified Ad Units Per Page
		''' </value>
		''' <returns>
		''' Classified Ad Units Per Page
		''' </returns>
		Property ClassifiedAdUnitsPerPage As Long

        ''' <summary>
        ''' Gets or sets the Advertising ClassifiedAdSaleUnitCode.
        ''' </summary>
        Property ClassifiedAdSaleUnitCode As Core.ICode

        ''' <summary>
        ''' Gets or sets the Advertising ClassifiedAdSaleUnitCodeString.
        ''' </summary>
        Property ClassifiedAdSaleUnitCodeString As String

        ''' <summary>
        ''' Gets the AdvertisingProductQuantityByIssueViewList property
        ''' Provides access to the AdvertisingProductQuantityByIssueViewList collection of the class
        ''' </summary>
        ReadOnly Property AdvertisingProductQuantityByIssueViewList As IAdvertisingProductQuantityByIssueViewList

		''' <summary>
		''' Gets the AdMediaAdvertisingPages View List property
		''' Provides access to the AdMediaAdvertisingPagesView collection of the class
		''' </summary>
		''' <returns>
		''' AdMediaAdvertisingPages View Collection object
		''' </returns>
		ReadOnly Property AdvMediaAdPagesViewList As IAdvMediaAdvertisingPagesViewList

		''' <summary>
		''' Gets the value for the Calculated Classified Ad Pages property.
		''' </summary>
		ReadOnly Property CalculatedClassifiedAdPages As Decimal

		''' <summary>
		''' Gets the value for the Calculated Display Ad Pages property.
		''' </summary>
		ReadOnly Property CalculatedDisplayAdPages As Decimal

		''' <summary>
		''' Gets the value for the Calculated Advertising Pages property.
		''' </summary>
		ReadOnly Property CalculatedAdvertisingPages As Decimal

		''' <summary>
		''' Gets the value for the Calculated Advertising Percent property.
		''' </summary>
		ReadOnly Property CalculatedAdvertisingPercent As Decimal

		''' <summary>
		''' Gets the SubscriptionIssueAdvertisingAdPagesView List property
		''' Provides access to the SubscriptionIssueAdvertisingAdPagesView collection of the class
		''' </summary>
		''' <returns>
		''' SubscriptionIssueAdvertisingAdPagesView collection object
		''' </returns>
		ReadOnly Property SubIssueAdvAdPagesViewList As SubscriptionInfo.ISubscriptionIssueAdvertisingAdPagesViewList

		''' <summary>
		''' Populates the AdvertisingProductPurchaseAnalysis collection.
		''' </summary>
		Sub AssignValuesForAdvertisingMediaPurchaseAnalysis(ByVal Type As String)

        ''' <summary>
        ''' Populates the AdvertisingProductPurchaseAnalysis collection.
        ''' </summary>
        ''' <param name="CycleEndDate">Date</param>
        Sub AssignValuesForAdvertisingMediaPurchaseAnalysis(ByVal CycleEndDate As Date,
                                                           ByVal CycleBeginDate As Date,
                                                           ByVal Type As String)

        ''' <summary>
        ''' Populates the AdvertisingProductPurchaseAnalysis collection.
        ''' </summary>
        ''' <param name="IssueDate">Date</param>
        ''' <param name="SupplementSeq">Long</param>
        Sub AssignValuesForAdvertisingMediaPurchaseAnalysis(ByVal IssueDate As Date,
                                                        ByVal SupplementSeq As Long,
                                                        ByVal Type As String)

        ''' <summary>
        ''' Fills all the Advertising Products
        ''' </summary>
        ''' <param name="boolActive">Only get active Advertising Products if True.</param>
        ''' <param name="boolValid">Only get Advertising Products that are 'Valid' if True.</param>
        ''' <param name="boolExpired">Filters the Advertising Products by expiration.</param>
        Sub GetAdevertisingProducts(ByVal boolActive As Boolean, boolValid As Boolean, boolExpired As Boolean)
    End Interface
End Namespace
