Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.AdvertisingInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.ProductInfo

Namespace OrderInfo
''' <summary>
''' General interface for the Order Advertising Detail Business Object
''' </summary>
Public Interface IOrderAdvertisingDetail

    Inherits IBusinessObject
    ''' <summary>
    ''' Parent (sso.sso_order_detail) unique key ([AdvertisingContractId], OrderNumber, [OrderLineNumber], [OrganizationId], [OrganizationUnitId]
    ''' </summary>
    Property OrderNumber As String
    ''' <summary>
    ''' Parent (sso.sso_order_detail) unique key ([AdvertisingContractId], [OrderNumber], OrderLineNumber, [OrganizationId], [OrganizationUnitId]
    ''' </summary>
    Property OrderLineNumber As Decimal
    ''' <summary>
    ''' Parent (sso.sso_order_detail) unique key ([AdvertisingContractId], [OrderNumber], [OrderLineNumber], OrganizationId, [OrganizationUnitId])
    ''' </summary>
    Property OrganizationId As String
    ''' <summary>
    ''' Parent (sso.sso_order_detail) unique key ([AdvertisingContractId], [OrderNumber], [OrderLineNumber], [OrganizationId], OrganizationUnitId)
    ''' </summary>
    Property OrganizationUnitId As String

    ''' <summary>
    ''' Valid enumerated code getting the Advertisement Type Code
    ''' </summary>
    Property AdTypeCode As string

    ''' <summary>
    ''' Valid enumerated code getting the Advertisement Size Code
    ''' </summary>
    Property AdSizeCode As string

    ''' <summary>
    ''' Valid enumerated code getting the Advertisement Color Web Media Code
    ''' </summary>
    Property AdColorWebmediaCode As string

    ''' <summary>
    ''' Valid enumerated code getting the Advertisement Premium Position Code
    ''' </summary>
    Property AdPremiumPositionCode As string
    ''' <summary>
    ''' Special indicator as to whether the Advertisement is a House Advertisement.
    ''' </summary>
    Property HouseAdFlag As Boolean
    ''' <summary>
    ''' Special indicator as to whether the Advertisement is a PSA type of Investment (not producing revenue).
    ''' </summary>
    Property PsaAdFlag As Boolean
    ''' <summary>
    ''' Issue pub sequence number that the booking will be occurring
    ''' </summary>
    Property IssueSeq As Long
    ''' <summary>
    ''' Supplement pub sequence number that the booking will be occurring
    ''' </summary>
    Property SupplementSeq As Long
    ''' <summary>
    ''' Text description of the issue.  May be used on the website for the public to view.
    ''' </summary>
    Property IssueDescription As String
    ''' <summary>
    ''' Pub Issue date that the advertisement will run.
    ''' </summary>
    Property IssueDate As DateTime
    ''' <summary>
    ''' Product TableId of the Linked Advertising Create Product Type Product
    ''' </summary>
    Property LinkedProductId As Long
    ''' <summary>
    ''' Product SubSystem Attribute of the Linked Advertising Create Product Type Product
    ''' </summary>
    Property LinkedProductSubsystem As string
    ''' <summary>
    ''' Product Information from product_mgmt.pl_product_hierarchy - Parent Product code
    ''' </summary>
    Property LinkedParentProduct As string
    ''' <summary>
    ''' Product Information from product_mgmt.pl_product_hierarchy - Product code
    ''' </summary>
    Property LinkedProductCode As string
    ''' <summary>
    ''' Product Information from product_mgmt.pl_product_hierarchy - Product Type code
    ''' </summary>
    Property LinkedProductTypeCode As ICode
    ''' <summary>
    ''' Product Information from product_mgmt.pl_product_hierarchy - Product Type code
    ''' </summary>
    Property LinkedProductTypeCodeString As String

    ''' <summary>
    ''' Text for the Ad Position Request
    ''' </summary>
    Property PositionRequest As String

    ''' <summary>
    ''' Text for the Ad Special Instructions
    ''' </summary>
    Property SpecialInstructions As String
    ''' <summary>
    ''' Valued enumerated code for site section group for flexed products
    ''' </summary>
    Property SectionCode As ICode

    ''' <summary>
    ''' Valued enumerated code for site section group for flexed products
    ''' </summary>
    Property SectionCodeString As String

    ''' <summary>
    ''' The reader service card number associated with the offer. The advertising will not flex without this data.
    ''' </summary>
    Property ReaderServiceCardNumber As String
    ''' <summary>
    ''' Text for the Ad Boath Number
    ''' </summary>
    Property BoothNumber As String
    ''' <summary>
    ''' Allows for variations in percent of the actual ad date vs booking date
    ''' </summary>
    Property EarnedPagePercent As Decimal
    ''' <summary>
    ''' Text for the Ad Bleed Instructions
    ''' </summary>
    Property BleedInstructions As String
    ''' <summary>
    ''' Internal API Tracking number.  System Defined.
    ''' </summary>
    Property AdvertisementId As Long
    ''' <summary>
    ''' Web Delivery Method Enumeration
    ''' </summary>
    Property WebDeliveryMethodCode As ICode
    ''' <summary>
    ''' Web Delivery Method Enumeration
    ''' </summary>
    Property WebDeliveryMethodCodeString As String
    ''' <summary>
    ''' Redirect URL
    ''' </summary>
    Property RedirectUrl As String
    ''' <summary>
    ''' Text for the Ad
    ''' </summary>
    Property AdvertisementText As String
    ''' <summary>
    ''' Advertisement Status Code Enumeration
    ''' </summary>
    Property AdvertisementStatusCode As ICode
    ''' <summary>
    ''' Advertisement Status Code Enumeration
    ''' </summary>
    Property AdvertisementStatusCodeString As String
    ''' <summary>
    ''' Text for the Ad New or Reuse code
    ''' </summary>
    Property NewReuseCode As ICode

    ''' <summary>
    ''' Text for the Ad New or Reuse code
    ''' </summary>
    Property NewReuseCodeString As String
    ''' <summary>
    ''' Date of the Ad Signature
    ''' </summary>
    Property SignatureDate As DateTime
    ''' <summary>
    ''' Due date for the Ad Artwork
    ''' </summary>
    Property ArtDueDate As DateTime
    ''' <summary>
    ''' Received date for the Ad Artwork
    ''' </summary>
    Property ArtReceivedDate As DateTime
    ''' <summary>
    ''' Due date for the Ad Copy
    ''' </summary>
    Property CopyDueDate As DateTime
    ''' <summary>
    ''' Due date for the Ad Camera Ready Copy
    ''' </summary>
    Property CameraReadyDueDate As DateTime
    ''' <summary>
    ''' Received date for the Ad Camera Ready Copy
    ''' </summary>
    Property CameraReadyReceivedDate As DateTime
    ''' <summary>
    ''' Ad Camera Ready Copy Comments
    ''' </summary>
    Property Comments As String
    ''' <summary>
    ''' Date the Proof shett has been sent to the customer
    ''' </summary>
    Property ProofSheetSentDate As DateTime
    ''' <summary>
    ''' Date the Tear Sheet has been sent to the customer
    ''' </summary>
    Property TearSheetSentDate As DateTime
    ''' <summary>
    ''' Number of Tear Sheets that will be sent to the Advertiser
    ''' </summary>
    Property AdvertiserTearSheetQuantity As Decimal
    ''' <summary>
    ''' Number of Tear Sheets that will be sent to the Agency
    ''' </summary>
    Property AgencyTearSheetQuantity As Decimal
    ''' <summary>
    ''' Why are we invoicing this product
    ''' </summary>
    Property InvoiceRuleCode As ICode
    ''' <summary>
    ''' Why are we invoicing this product
    ''' </summary>
    Property InvoiceRuleCodeString As String
    ''' <summary>
    ''' Same As Advertisement Issue Date.  What date can the invoice go out.
    ''' </summary>
    Property AvailableToInvoiceDate As DateTime
    ''' <summary>
    ''' Set or get the account of the associate row creator associate identifier
    ''' </summary>
    ReadOnly Property AddedBy As String
    ''' <summary>
    ''' Set or get the added on date/timestamp of the associate row creator associate identifier
    ''' </summary>
    ReadOnly Property AddedOn As DateTime
    ''' <summary>
    ''' Set or get the associate identifier of the row changer
    ''' </summary>
    ReadOnly Property ChangedBy As String
    ''' <summary>
    ''' Set or get the sysdate of the row changer associate identifier
    ''' </summary>
    ReadOnly Property ChangedOn As DateTime
    ''' <summary>
    ''' Concurrency identityfier for the row.  Note that this is not incremented per ADO Framework.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long
    ''' <summary>
    ''' Advertisement Type Core Enumeration
    ''' </summary>
    Property AdvertisementTypeCode As ICode
    ''' <summary>
    ''' Advertisement Type Core Enumeration
    ''' </summary>
    Property AdvertisementTypeCodeString As String
    ''' <summary>
    ''' Set or get the valued flag 
    ''' </summary>
    Property CreditsFulfillFreqFlag() As Boolean
    ''' <summary>
    ''' Set or get the insertion order number
    ''' </summary>
    Property InsertionOrderNumber() As String
    ''' <summary>
    ''' Set or get the date the digital file was received
    ''' </summary>
    Property DigitalFileReceivedDate() As DateTime
    ''' <summary>
    ''' Set or get the date the copy was received
    ''' </summary>
    Property CopyReceivedDate() As DateTime
    ''' <summary>
    ''' Set or get the master customer identifier of the agency
    ''' </summary>
    Property AgencyMasterCustomerID() As String
    ''' <summary>
    ''' Set or get the sub customer identifier of the agency
    ''' </summary>
    Property AgencySubCustomerID() As Integer
    ''' <summary>
    ''' Get the date of the order
    ''' </summary>
    ReadOnly Property OrderDate() As DateTime
    ''' <summary>
    ''' Get the product code
    ''' </summary>
    ReadOnly Property ProductCodeString() As String
    ''' <summary>
    ''' Get the valued Product Type Code
    ''' </summary>
    ReadOnly Property ProductTypeCodeString() As String
    ''' <summary>
    ''' Set or get the frequency credit quantity
    ''' </summary>
    Property FrequencyCreditQuantity() As Long
    ''' <summary>
    ''' Get the advertising ad size
    ''' </summary>
    ReadOnly Property AdvertisingAdSize() As IAdvertisingAdSize
    ''' <summary>
    ''' Classified directory of the Print Ad
    ''' </summary>
    Property DirectoryName As String
    ''' <summary>
    ''' Due date for the Ad Digital File
    ''' </summary>
    Property DigitalFileDueDate As DateTime
    ''' <summary>
    ''' Percentage of the Ad Size
    ''' </summary>
    Property AdSizePercent As Decimal

    ''' <summary>
    ''' Read-only, so the linked advertisement cannot be replaced through this interface.
    ''' AdvertisementId above is a separate, settable Long.
    ''' </summary>
    ReadOnly Property Advertisement As IAdvertisement

    ''' <summary>
    ''' Indicates whether to push fields back to parent
    ''' </summary>
    Property IsParentUpdate As Boolean
    ''' <summary>
    ''' Advertisement Date
    ''' </summary>
    Property AdDate As DateTime
    ''' <summary>
    ''' Page orientation code 
    ''' </summary>
    Property PageOrientationCode As ICode
    ''' <summary>
    ''' Page orientation code string representing page orientation code
    ''' </summary>
    Property PageOrientationCodeString As String
    ''' <summary>
    ''' Page position code
    ''' </summary>
    Property PagePositionCode As ICode
    ''' <summary>
    ''' Page position code string
    ''' </summary>
    Property PagePositionCodeString As String
    ''' <summary>
    ''' Ad Rate Card year
    ''' </summary>
    Property AdvertisingRateCardYearCode As ICode
    ''' <summary>
    ''' Ad Rate Card year code string
    ''' </summary>
    Property AdvertisingRateCardYearCodeString As String
    ''' <summary>
    ''' Indicates if the user should be allowed to update ad date
    ''' </summary>
    Property AllowAdDateSet As Boolean
    ''' <summary>
    ''' Advertisement directory description
    ''' </summary>
    Property DirectoryDescription As String
    ''' <summary>
    ''' Associated Product Type Code
    ''' </summary>
    Property AssociatedProductTypeCode As String
    ''' <summary>
    ''' Indicates whether the product is a master product
    ''' </summary>
    Property MasterProductFlag As Boolean
    ''' <summary>
    ''' Classified Multi-Page Start Page Indicator- allows multiple entries for multi page listing.
    ''' </summary>
    Property StartPage As String
    ''' <summary>
    ''' Classified Multi-Page End Page Indicator- allows multiple entries for multi page listing.
    ''' </summary>
    Property EndPage As String

    ''' <summary>
    ''' Customer information of the Advertising Agency
    ''' </summary>
    ReadOnly Property AgencyCustomerInfo As ICustomer

    ''' <summary>
    ''' The advertisement word count.
    ''' </summary>
    Property WordCount As Long

    ''' <summary>
    ''' Exhibition for a Booth
    ''' </summary>
    Property ExhibitionCode As String

    ''' <summary>
    ''' Exhibition info about a Booth 
    ''' </summary>
    ReadOnly Property ExhibitionInfo As IProduct

    ''' <summary>
    ''' An interface containing Information from the productinfo module
    ''' </summary>
    ReadOnly Property LinkedProductInfo As IProduct

    ''' <summary>
    ''' Description of the Advertisement
    ''' </summary>
    Property AdvertisementDescription() As String

    ''' <summary>
    ''' The Sub CRM Product Id of the Advertising Create Sales product
    ''' </summary>
    Property LinkedSubProductId As Long


End Interface
End Namespace
