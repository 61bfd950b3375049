Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace OrderInfo

    ''' <summary>
    ''' This entity complements ORF_ORDER_DETAILS when the product or service of an order confirmation detail is advertising.
    ''' </summary>
    Public Interface IOrderDetAdvertisingProductService
        Inherits IBusinessObject

        ''' <summary>
        ''' Unique identifier of an advertising product or service purchased by a customer.
        ''' </summary>
        Property AdvertisingCustomerProductServiceId As Long

        ''' <summary>
        ''' Unique identifier of the order. 
        ''' </summary>
        Property OrderNumber As String

        ''' <summary>
        ''' Unique identifier of a separate line item on an order confirmation. 
        ''' </summary>
        Property OrderLineNumber As Decimal

        ''' <summary>
        ''' Unique identifier of the customer requesting the ship to service.
        ''' </summary>
        Property ShipMasterCustomerId As String

        ''' <summary>
        ''' Unique identifier of the contact with that requested the ship to service.
        ''' </summary>
        Property ShipSubCustomerId As Integer

        ''' <summary>
        ''' Categorizes a class of advertising (space, display, poster, etc.) Advertising products and services. This is the ID of an OCDGC table valid value.
        ''' </summary>
        Property ProductCategoryCode As ICode

        ''' <summary>
        ''' Description of the PRODUCT_CATEGORY_CODE valid value. This is a join field from other tables.
        ''' </summary>
        Property ProductCategoryCodeString As String

        ''' <summary>
        ''' Categorizes, with a the type of advertisement (full page, 1/4 page, script). 
        ''' </summary>
        Property ProductCategorySubcode As ICode

        ''' <summary>
        ''' Description of the PRODUCT_CATEGORY_SUBCODE valid value. This is a join field from other tables.
        ''' </summary>
        Property ProductCategorySubcodeString As String

        ''' <summary>
        ''' Free form text identifying the brand associated with the advertisement.
        ''' </summary>
        Property ProductBrandName As String

        ''' <summary>
        ''' Name of the person whose user security information indicates that they added the contract.
        ''' </summary>
        ReadOnly Property AddedBy As String

        ''' <summary>
        ''' Date when the contract was added.
        ''' </summary>
        ReadOnly Property AddedOn As Date

        ''' <summary>
        ''' Name of the person whose user security information indicates that they last changed the contract.
        ''' </summary>
        ReadOnly Property ChangedBy As String

        ''' <summary>
        ''' Date when the contract was last changed.
        ''' </summary>
        ReadOnly Property ChangedOn As Date

        ''' <summary>
        ''' Reference to the concurrency control column.
        ''' </summary>
        ReadOnly Property ConcurrencyId As Long
    End Interface

End Namespace
