Imports CALNENIX.API.Core
Imports System.Data.SqlClient

Namespace AdvertisingInfo
    Public Interface IAdvertisingProductQuantityByIssueView
        Inherits IBusinessObject

        ''' <summary>
        ''' Gets the Advertising Product Id Property.
        ''' </summary>
        ''' <value>AdvertisingProductId</value>
        ''' <returns>
        '''  Advertising Product Id
        ''' </returns>
        ReadOnly Property AdvertisingProductId As String

        ''' <summary>
        ''' Gets the Media  Code Property.
        ''' </summary>
        ''' <value>MediaCode</value>
        ''' <returns>
        ''' Media Code
        ''' </returns>
        ReadOnly Property MediaCode As ICode

        ''' <summary>
        ''' Gets the Media Code String Property.
        ''' </summary>
        ''' <value>MediaCodeString</value>
        ''' <returns>
        ''' Media Code String
        ''' </returns>
        ReadOnly Property MediaCodeString As String

        ''' <summary>
        ''' Gets the Media Description  Property.
        ''' </summary>
        ''' <value>MediaDescription</value>
        ''' <returns>
        ''' Media Description
        ''' </returns>
        ReadOnly Property MediaDescription As String


        ''' <summary>
        ''' Gets the Product Code Property.
        ''' </summary>
        ''' <value>ProductCode</value>
        ''' <returns>
        ''' Product Code
        ''' </returns>
        ReadOnly Property ProductCode As String


        ''' <summary>
        ''' Gets the Ad Type Code Property.
        ''' </summary>
        ''' <value>AdTypeCode</value>
        ''' <returns>
        ''' Ad Type Code
        ''' </returns>
        ReadOnly Property AdTypeCode As String

        ''' <summary>
        ''' Gets the Ad Type Description  Property.
        ''' </summary>
        ''' <value>AdTypeDescription</value>
        ''' <returns>
        ''' Ad Type Description
        ''' </returns>
        ReadOnly Property AdTypeDescription As String

        ''' <summary>
        ''' Gets the Ad Size Code  Property.
        ''' </summary>
        ''' <value>AdSizeCode</value>
        ''' <returns>
        ''' Ad Size Code
        ''' </returns>
        ReadOnly Property AdSizeCode As String

        ''' <summary>
        ''' Gets the Ad Size Description Property.
        ''' </summary>
        ''' <value>AdSizeDescription</value>
        ''' <returns>
        ''' Ad Size  Description
        ''' </returns>
        ReadOnly Property AdSizeDescription As String

        ''' <summary>
        ''' Gets the Ad Color Webmedia Code Property.
        ''' </summary>
        ''' <value>AdColorWebmediaCode</value>
        ''' <returns>
        ''' Ad Color Webmedia Code
        ''' </returns>
        ReadOnly Property AdColorWebmediaCode As String


        ''' <summary>
        ''' Gets the Ad Color Webmedia Code Description Property.
        ''' </summary>
        ''' <value>AdColorWebmediaDescription</value>
        ''' <returns>
        ''' Ad Color Webmedia Code Description
        ''' </returns>
        ReadOnly Property AdColorWebmediaDescription As String

        ''' <summary>
        ''' Gets the Is Premium Position Product Flag Property.
        ''' </summary>
        ''' <value>IsAPremiumPositionProductFlag</value>
        ''' <returns>
        ''' Is Premium Position Product Flag 
        ''' </returns>
        ReadOnly Property IsAPremiumPositionProductFlag As Boolean


        ''' <summary>
        ''' Gets the Is ARestricted Sale ProductFlag  Property.
        ''' </summary>
        ''' <value>IsARestrictedSaleProductFlag</value>
        ''' <returns>
        ''' Is ARestricted Sale ProductFlag 
        ''' </returns>
        ReadOnly Property IsARestrictedSaleProductFlag As Boolean

        ''' <summary>
        ''' Gets the Is A Surcharge Product Flag  Property.
        ''' </summary>
        ''' <value>IsASurchargeProductFlag</value>
        ''' <returns>
        ''' Is A Surcharge Product Flag 
        ''' </returns>
        ReadOnly Property IsASurchargeProductFlag As Boolean

        ''' <summary>
        ''' Gets the Short Name Property.
        ''' </summary>
        ''' <value>ShortName</value>
        ''' <returns>
        ''' Short Name
        ''' </returns>
        ReadOnly Property ShortName As String

        ''' <summary>
        ''' Gets the Long Name Property.
        ''' </summary>
        ''' <value>LongName</value>
        ''' <returns>
        ''' Long Name
        ''' </returns>
        ReadOnly Property LongName As String

        ''' <summary>
        ''' Gets the Available Date Property.
        ''' </summary>
        ''' <value>AvailableDate</value>
        ''' <returns>
        ''' Available Date
        ''' </returns>
        ReadOnly Property AvailableDate As Date


        ''' <summary>
        ''' Gets the Expiration Date Property.
        ''' </summary>
        ''' <value>ExpirationDate</value>
        ''' <returns>
        ''' Expiration Date
        ''' </returns>
        ReadOnly Property ExpirationDate As Date


        ''' <summary>
        ''' Gets the Product Status Code Property.
        ''' </summary>
        ''' <value>ProductStatusCode</value>
        ''' <returns>
        ''' Product Status Code
        ''' </returns>
        ReadOnly Property ProductStatusCode As ICode

        ''' <summary>
        ''' Gets the Product Status Code String Property.
        ''' </summary>
        ''' <value>ProductStatusCodeString</value>
        ''' <returns>
        ''' Product Status Code String
        ''' </returns>
        ReadOnly Property ProductStatusCodeString As String

        ''' <summary>
        ''' Gets the Product Status Description Property.
        ''' </summary>
        ''' <value>ProductStatusDescription</value>
        ''' <returns>
        ''' Product Status Description
        ''' </returns>
        ReadOnly Property ProductStatusDescription As String


        ''' <summary>
        ''' Gets the Valid Flag  Property.
        ''' </summary>
        ''' <value>ValidFlag</value>
        ''' <returns>
        ''' Valid Flag 
        ''' </returns>
        ReadOnly Property ValidFlag As Boolean


        ''' <summary>
        ''' Gets the Master Product Flag Property.
        ''' </summary>
        ''' <value>MasterProductFlag</value>
        ''' <returns>
        ''' Is Master Product Flag 
        ''' </returns>
        ReadOnly Property MasterProductFlag As Boolean

        ''' <summary>
        ''' Gets the Product Type Code Property.
        ''' </summary>
        ''' <value>ProductTypeCode</value>
        ''' <returns>
        ''' Product Type Code
        ''' </returns>
        ReadOnly Property ProductTypeCode As ICode

        ''' <summary>
        ''' Gets the Product Type Code String Property.
        ''' </summary>
        ''' <value>ProductTypeCodeString</value>
        ''' <returns>
        ''' Product Type Code String
        ''' </returns>
        ReadOnly Property ProductTypeCodeString As String

        ''' <summary>
        ''' Gets the Product Type Description Property.
        ''' </summary>
        ''' <value>ProductTypeDescription</value>
        ''' <returns>
        ''' Product Type Description
        ''' </returns>
        ReadOnly Property ProductTypeDescription As String

        ''' <summary>
        ''' Gets the Product Class Code Property.
        ''' </summary>
        ''' <value>ProductClassCode</value>
        ''' <returns>
        ''' Product Class Code
        ''' </returns>
        ReadOnly Property ProductClassCode As ICode

        ''' <summary>
        ''' Gets the Product Class Code String Property.
        ''' </summary>
        ''' <value>ProductClassCodeString</value>
        ''' <returns>
        ''' Product Class Code String
        ''' </returns>
        ReadOnly Property ProductClassCodeString As String

        ''' <summary>
        ''' Gets the Product Class Description Property.
        ''' </summary>
        ''' <value>ProductClassDescription</value>
        ''' <returns>
        ''' Product Class Description
        ''' </returns>
        ReadOnly Property ProductClassDescription As String

        ''' <summary>
        ''' Gets the Sub Product Id Property.
        ''' </summary>
        ''' <value>SubProductId</value>
        ''' <returns>
        ''' Sub Product Id
        ''' </returns>
        ReadOnly Property SubProductId As String

        ''' <summary>
        ''' Gets the Issue Seq Property.
        ''' </summary>
        ''' <value>IssueSeq</value>
        ''' <returns>
        ''' Issue Seq
        ''' </returns>
        ReadOnly Property IssueSeq As Long

        ''' <summary>
        ''' Gets the Supplement Seq Property.
        ''' </summary>
        ''' <value>SupplementSeq</value>
        ''' <returns>
        ''' Supplement Seq
        ''' </returns>
        ReadOnly Property SupplementSeq As Long


        ''' <summary>
        ''' Gets the Issue Date Property.
        ''' </summary>
        ''' <value>IssueDate</value>
        ''' <returns>
        ''' Issue Date
        ''' </returns>
        ReadOnly Property IssueDate As Date

        ''' <summary>
        ''' Gets the Description Property.
        ''' </summary>
        ''' <value>Description</value>
        ''' <returns>
        ''' Description
        ''' </returns>
        ReadOnly Property Description As String

        ''' <summary>
        ''' Gets the Volume Property.
        ''' </summary>
        ''' <value>Volume</value>
        ''' <returns>
        ''' Volume
        ''' </returns>
        ReadOnly Property Volume As Decimal

        ''' <summary>
        ''' Gets the Fulfill Date Property.
        ''' </summary>
        ''' <value>FulfillDate</value>
        ''' <returns>
        ''' Fulfill Date
        ''' </returns>
        ReadOnly Property FulfillDate As Date

        ''' <summary>
        ''' Gets the Is Fulfilled Flag Property.
        ''' </summary>
        ''' <value>IsFulfilledFlag</value>
        ''' <returns>
        ''' Is Fulfilled Flag
        ''' </returns>
        ReadOnly Property IsFulfilledFlag As Boolean


        ''' <summary>
        ''' Gets the Restricted Sale Quantity Property.
        ''' </summary>
        ''' <value>RestrictedSaleQuantity</value>
        ''' <returns>
        ''' Restricted Sale Quantity
        ''' </returns>
        ReadOnly Property RestrictedSaleQuantity As Long

        ''' <summary>
        ''' Gets the Restricted Sold Quantity Property.
        ''' </summary>
        ''' <value>RestrictedSoldQuantity</value>
        ''' <returns>
        ''' Restricted Sold Quantity
        ''' </returns>
        ReadOnly Property RestrictedSoldQuantity As Long

        ''' <summary>
        ''' Gets the Ad Premium Position Code Property.
        ''' </summary>
        ''' <value>AdPremiumPositionCode</value>
        ''' <returns>
        ''' Ad Premium Position Code
        ''' </returns>
        ReadOnly Property AdPremiumPositionCode As String

        ''' <summary>
        ''' Gets the Ad Premium Position Description Property.
        ''' </summary>
        ''' <value>AdPremiumPositionDescription</value>
        ''' <returns>
        ''' Ad Premium Position Description
        ''' </returns>
        ReadOnly Property AdPremiumPositionDescription As String


        ''' <summary>
        ''' Gets the Restricted Remaining For Sale Quantity Property.
        ''' </summary>
        ''' <value>RestrictedRemainingForSaleQuantity</value>
        ''' <returns>
        ''' Restricted Remaining For Sale Quantity
        ''' </returns>
        ReadOnly Property RestrictedRemainingForSaleQuantity As Long


        ''' <summary>
        ''' Gets the Has Quantity Available For Sale  Property.
        ''' </summary>
        ''' <value>HasQuantityAvailableForSale</value>
        ''' <returns>
        ''' Has Quantity Available For Sale 
        ''' </returns>
        ReadOnly Property HasQuantityAvailableForSale As Boolean
    End Interface
End Namespace
