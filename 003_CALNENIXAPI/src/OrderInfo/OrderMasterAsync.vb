Option Strict On
Option Explicit On

Namespace OrderInfo

    ''' <summary>
    ''' Order Master Async Information
    ''' </summary>
    ''' <remarks></remarks>
    Public Interface IOrderMasterAsync
        Inherits CALNENIX.API.Core.IBusinessObject


        ''' <summary>
        ''' Identity column from CALNENIX_APP.ORDER_MASTER_ASYNC table
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderMasterAsyncId() As Long

        ''' <summary>
        ''' Limits the access to this specific organization
        ''' </summary>
        ''' <remarks></remarks>
        Property OrganizationId() As String

        ''' <summary>
        ''' Limits the access to this specific organization unit
        ''' </summary>
        ''' <remarks></remarks>
        Property OrganizationUnitId() As String

        ''' <summary>
        ''' Id of the customer billed for this order
        ''' </summary>
        ''' <remarks></remarks>
        Property BillMasterCustomerId() As String

        ''' <summary>
        ''' Sub id of the customer billed for this order
        ''' </summary>
        ''' <remarks></remarks>
        Property BillSubCustomerId() As Integer

        ''' <summary>
        ''' Id of the customer where to ship this order
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipMasterCustomerId() As String


        ''' <summary>
        ''' Sub id of the customer where to ship this order
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipSubCustomerId() As Integer

        ''' <summary>
        ''' Date when the order was originally created
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderDate() As Date

        ''' <summary>
        ''' Flag used to indicate that the order has been processed to Production
        ''' </summary>
        ''' <remarks></remarks>
        Property ProcessedToProductionFlag() As Boolean

        ''' <summary>
        ''' Date on which the order has been processed to Production (not modifiable by the application)
        ''' </summary>
        ''' <remarks></remarks>
        Property ProcessedToProductionDate() As Date

        ''' <summary>
        ''' Batch Id
        ''' </summary>
        ''' <remarks></remarks>
        Property Batch() As String

        ''' <summary>
        ''' Async Receipt Type Code
        ''' </summary>
        ''' <remarks></remarks>
        Property ReceiptTypeCode() As CALNENIX.API.Core.ICode

        ''' <summary>
        ''' Async Receipt Type Code String
        ''' </summary>
        ''' <remarks></remarks>
        Property ReceiptTypeCodeString() As String

        ''' <summary>
        ''' Check Number/Reference entered
        ''' </summary>
        ''' <remarks></remarks>
        Property CheckReference() As String

        ''' <summary>
        ''' CC Transaction ID
        ''' </summary>
        ''' <remarks></remarks>
        Property CCTransactionId() As String

        ''' <summary>
        ''' Bill-To customer master customer id
        ''' </summary>
        ''' <remarks></remarks>
        Property PayorMasterCustomerId() As String

        ''' <summary>
        ''' Bill-To customer sub customer id
        ''' </summary>
        ''' <remarks></remarks>
        Property PayorSubCustomerId() As Integer

        ''' <summary>
        ''' Processing Status Code
        ''' </summary>
        ''' <remarks></remarks>
        Property ProcessingStatusCode() As CALNENIX.API.Core.ICode

        ''' <summary>
        ''' Processing Status String Code
        ''' </summary>
        ''' <remarks></remarks>
        Property ProcessingStatusCodeString() As String

        ''' <summary>
        ''' Added On Date
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property AddedOn() As Date

        ''' <summary>
        ''' Added By User
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property AddedBy() As String

        ''' <summary>
        ''' Changed On Date
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property ChangedOn() As Date

        ''' <summary>
        ''' Changed By User
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property ChangedBy() As String

        ''' <summary>
        ''' For concurrency control
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Details
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property Details() As IOrderDetailAsyncs

        ''' <summary>
        ''' Bill Customer Information
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property BillCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer

        ''' <summary>
        ''' Ship Customer Information
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property ShipCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer

        ''' <summary>
        ''' Payor Customer Information
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property PayorInfo() As CALNENIX.API.CustomerInfo.ICustomer

        ''' <summary>
        ''' Order Number string
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderNumber() As String

        ''' <summary>
        ''' Credit Card Request Information
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property CreditCardReqAnswer() As CALNENIX.API.CreditCardInfo.ICreditCardReqAnswer


        ''' <summary>
        ''' Receipt Type Information
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property ReceiptTypeInfo() As CALNENIX.API.AccountingInfo.IARReceiptType


        ''' <summary>
        ''' Currency Code
        ''' </summary>
        ''' <remarks></remarks>
        Property CurrencyCode() As String


        ''' <summary>
        ''' Order Master Async Receipt Number
        ''' </summary>
        ''' <remarks></remarks>
        Property ReceiptNumber() As Decimal

        ''' <summary>
        ''' Order Reject Reason
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderRejectReason() As String

    End Interface


    ' IOrderMasterAsyncs is built from CALNENIX.API.Interfaces.vb (the full contract); this copy stays out of the build.
#If False Then
    ''' <summary>
    ''' Typed collection of IOrderMasterAsync. Shadows hides the base collection's Item, so the
    ''' typed result is reached only through a variable of this interface. A reference held as
    ''' IBusinessObjectCollection still binds to the base member. Unlike the other list contracts
    ''' here, it declares no Add, Remove, CreateNew or Fill of its own.
    ''' </summary>
    Public Interface IOrderMasterAsyncs
        Inherits CALNENIX.API.Core.IBusinessObjectCollection


        ''' <summary>
        ''' Order Master Async Item by index
        ''' </summary>
        ''' <remarks></remarks>
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IOrderMasterAsync


    End Interface
#End If


End Namespace
