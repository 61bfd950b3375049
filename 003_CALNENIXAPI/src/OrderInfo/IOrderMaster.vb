Option Strict On
Option Explicit On

Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.AcsAdvertisingInfo
Imports CALNENIX.API.MembershipInfo
Imports CALNENIX.Enumerations.OrderInfo
Imports CALNENIX.API.SubscriptionInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.AdvertisingInfo
Imports CALNENIX.API.CreditCardInfo
Imports CALNENIX.API.MarketingInfo
Imports CALNENIX.API.ApplicationInfo

Namespace OrderInfo
    ''' <summary>
    ''' Business object for order master
    ''' </summary>
    ''' <remarks></remarks>
    Public Interface IOrderMaster
        Inherits CALNENIX.API.Core.IBusinessObject

        ''' <summary>
        ''' Order master order number
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderNumber() As String

        ''' <summary>
        ''' Orger master order date
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderDate() As Date

        ''' <summary>
        ''' Order master batch
        ''' </summary>
        ''' <remarks></remarks>
        Property Batch() As String


        ''' <summary>
        ''' Application
        ''' </summary>
        ''' <remarks></remarks>
        Property Application() As String

        ''' <summary>
        ''' Organization Id
        ''' </summary>
        ''' <remarks></remarks>
        Property OrganizationId() As String

        ''' <summary>
        ''' Organization Unit Id
        ''' </summary>
        ''' <remarks></remarks>
        Property OrganizationUnitId() As String

        ''' <summary>
        ''' Bill master customer id
        ''' </summary>
        ''' <remarks></remarks>
        Property BillMasterCustomerId() As String

        ''' <summary>
        ''' Bill subcustomer id
        ''' </summary>
        ''' <remarks></remarks>
        Property BillSubCustomerId() As Integer

        ''' <summary>
        ''' Bill To address id
        ''' </summary>
        ''' <remarks></remarks>
        Property BillAddressId() As Long

        ''' <summary>
        ''' Bill To address type code
        ''' </summary>
        ''' <remarks></remarks>
        Property BillAddressTypeCode() As CALNENIX.API.Core.ICode

        ''' <summary>
        ''' BillAddressTypeCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property BillAddressTypeCodeString() As String

        ''' <summary>
        ''' Bill customer class code
        ''' </summary>
        ''' <remarks></remarks>
        Property BillCustomerClassCode() As CALNENIX.API.Core.ICode

        ''' <summary>
        ''' BillCustomerClassCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property BillCustomerClassCodeString() As String

        ''' <summary>
        ''' Bill customer status code
        ''' </summary>
        ''' <remarks></remarks>
        Property BillCustomerStatusCode() As CALNENIX.API.Core.ICode
        ''' <summary>
        ''' BillCustomerStatusCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property BillCustomerStatusCodeString() As String
        ''' <summary>
        ''' Ship master customer id
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipMasterCustomerId() As String
        ''' <summary>
        ''' Ship subcustomer id
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipSubCustomerId() As Integer

        ''' <summary>
        ''' Ship address id
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipAddressId() As Long

        ''' <summary>
        ''' Ship address type code
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipAddressTypeCode() As CALNENIX.API.Core.ICode

        ''' <summary>
        ''' ShipAddressTypeCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipAddressTypeCodeString() As String

        ''' <summary>
        ''' Ship customer class code
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipCustomerClassCode() As CALNENIX.API.Core.ICode

        ''' <summary>
        ''' ShipCustomerClassCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipCustomerClassCodeString() As String

        ''' <summary>
        ''' Ship customer status code
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipCustomerStatusCode() As CALNENIX.API.Core.ICode

        ''' <summary>
        ''' ShipCustomerStatusCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipCustomerStatusCodeString() As String

        ''' <summary>
        ''' Order status code
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderStatusCode() As CALNENIX.API.Core.ICode


        ''' <summary>
        ''' OrderStatusCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderStatusCodeString() As String

        ''' <summary>
        ''' Ord sts reason code
        ''' </summary>
        ''' <remarks></remarks>
        Property OrdstsReasonCode() As CALNENIX.API.Core.ICode

        ''' <summary>
        ''' OrdstsReasonCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property OrdstsReasonCodeString() As String

        ''' <summary>
        ''' Order status date
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderStatusDate() As Date


        ''' <summary>
        ''' Original order no
        ''' </summary>
        ''' <remarks></remarks>
        Property OriginalOrderNumber() As String

        ''' <summary>
        ''' Billing holding flag
        ''' </summary>
        ''' <remarks></remarks>
        Property HoldBillingFlag() As Boolean

        ''' <summary>
        ''' Customers purchase order number
        ''' </summary>
        ''' <remarks></remarks>
        Property PONumber() As String

        ''' <summary>
        ''' Account reference on shipper
        ''' </summary>
        ''' <remarks></remarks>
        Property ShipperAccountReference() As String


        ''' <summary>
        ''' Header level comments
        ''' </summary>
        ''' <remarks></remarks>
        Property Comments() As String

        ''' <summary>
        ''' Confirmation number
        ''' </summary>
        ''' <remarks></remarks>
        Property ConfirmationNumber() As String

        ''' <summary>
        ''' Order method code
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderMethodCode() As CALNENIX.API.Core.ICode
        ''' <summary>
        ''' OrderMethodCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderMethodCodeString() As String

        ''' <summary>
        ''' Exchange rate
        ''' </summary>
        ''' <remarks></remarks>
        Property Xrate() As Decimal

        ''' <summary>
        ''' Exchange rate effective date
        ''' </summary>
        ''' <remarks></remarks>
        Property XrateDate() As Date

        ''' <summary>
        ''' Acknowledgement letter method code
        ''' </summary>
        ''' <remarks></remarks>
        Property AckLetterMethodCode() As CALNENIX.API.Core.ICode
        ''' <summary>
        ''' AckLetterMethodCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property AckLetterMethodCodeString() As String
        ''' <summary>
        ''' Acknoledgement letter print date
        ''' </summary>
        ''' <remarks></remarks>
        Property AckLetterPrintDate() As Date

        ''' <summary>
        ''' Point of sale flag
        ''' </summary>
        ''' <remarks></remarks>
        Property PosFlag() As Boolean


        ''' <summary>
        ''' Point of sale address country
        ''' </summary>
        ''' <remarks></remarks>
        Property PosCountryCode() As String

        ''' <summary>
        ''' Point of sale address state
        ''' </summary>
        ''' <remarks></remarks>
        Property PosState() As String


        ''' <summary>
        ''' Point of sale address postal code
        ''' </summary>
        ''' <remarks></remarks>
        Property PosPostalCode() As String


        ''' <summary>
        ''' Original Bill To address id
        ''' </summary>
        ''' <remarks></remarks>
        Property OriginalBillAddressId() As Long

        ''' <summary>
        ''' Original Bill To address type code
        ''' </summary>
        ''' <remarks></remarks>
        Property OriginalBillAddressTypeCode() As CALNENIX.API.Core.ICode

        ''' <summary>
        ''' OriginalBillAddressTypeCode string
        ''' </summary>
        ''' <remarks></remarks>
        Property OriginalBillAddressTypeCodeString() As String

        ''' <summary>
        ''' Added by
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property AddedBy() As String

        ''' <summary>
        ''' Added on
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property AddedOn() As Date

        ''' <summary>
        ''' Changed by
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property ChangedBy() As String

        ''' <summary>
        ''' Changed on
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property ChangedOn() As Date

        ''' <summary>
        ''' For concurrency control
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Order detail
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property Details() As IOrderDetails


        ''' <summary>
        ''' Order Confirmation Date
        ''' </summary>
        ''' <remarks></remarks>
        Property ConfirmationDate() As Date

        ''' <summary>
        ''' Mark Order Complete flag
        ''' </summary>
        ''' <remarks></remarks>
        Property OrderCompleteFlag() As Boolean

        ''' <summary>
        ''' Advertising Contract Id
        ''' </summary>
        ''' <remarks></remarks>
        Property AdvertisingContractId() As Long

        ''' <summary>
        ''' Advertising Agency Master Customer Id
        ''' </summary>
        ''' <remarks></remarks>
        Property AdvertisingAgencyMasterCustomerId() As String

        ''' <summary>
        ''' Advertising Agency Sub Customer Id
        ''' </summary>
        ''' <remarks></remarks>
        Property AdvertisingAgencySubCustomerId() As Integer

        ''' <summary>
        ''' Instance of the billing customer
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ReadOnly Property BillToCustomer() As ICustomer

        ''' <summary>
        ''' Cannot be assigned. Of the ship customer, only ShipMasterCustomerId and
        ''' ShipSubCustomerId are settable in this contract.
        ''' </summary>
        ReadOnly Property ShipToCustomer() As ICustomer

        ''' <summary>
        ''' A collection of one or more qualified rate structures
        ''' </summary>
        Property QualifiedRateStructures As ArrayList
        ''' <summary>
        ''' Flag used to indicate if any detail needs to be auto cancelled
        ''' </summary>
        Property AutoCancel() As Boolean

        ''' <summary>
        ''' Instance of the AdvertisingContract
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ReadOnly Property AdvertisingContract() As CALNENIX.API.AdvertisingInfo.IAdvertisingContract

        ''' <summary>
        ''' Order master discounts
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property OrderDiscounts() As CALNENIX.API.Core.IDiscounts

        ''' <summary>
        ''' Order master purchasing groups
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property PurchasingGroups() As IOrderPurchasingGroups

        ''' <summary>
        ''' ProductDiscounts
        ''' </summary>
        ReadOnly Property ProductDiscounts() As IProductDiscounts

        ''' <summary>
        ''' ProductDiscountDetails
        ''' </summary>
        ''' <remarks></remarks>
        ReadOnly Property ProductDiscountDetails() As IProductDiscountDetails

        ''' <summary>
        ''' Flag used to identify whether the data values to be Preserved or not
        ''' </summary>
        Property IsDataPreserved() As Boolean

        ''' <summary>
        ''' IOrderPreserve
        ''' </summary>
        ReadOnly Property PreservedOrderDetails() As IOrderPreserve

        ''' <summary>
        ''' Flag used to indicate if the OrderStatusChange is valid
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ReadOnly Property IsOrderStatusChangeValid() As Boolean

        ''' <summary>
        ''' Flag used to indicate if the  Any Order Detail is Invoiced 
        ''' </summary>
        ReadOnly Property IsDetailLineInvoiced As Boolean

        ''' <summary>
        ''' Order Amount
        ''' </summary>
        ReadOnly Property TotalOrderAmount() As Decimal

        ''' <summary>
        ''' ProductAmount
        ''' </summary>
        ReadOnly Property TotalProductAmount() As Decimal

        ''' <summary>
        ''' Total Price of all Lines
        ''' </summary>
        ReadOnly Property TotalUnitPrice() As Decimal

        ''' <summary>
        ''' Tax Amount
        ''' </summary>
        ReadOnly Property TotalTaxAmount() As Decimal

        ''' <summary>
        ''' Gets the total shipping amount.
        ''' </summary>
        ''' <value>The total shipping amount.</value>
        ReadOnly Property TotalShippingAmount() As Decimal
        ''' <summary>
        ''' OrderBalance
        ''' </summary>
        ReadOnly Property OrderBalance() As Decimal

        ''' <summary>
        ''' Property to check AutoPay Error Codes after AutoPay.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property IsDetailErrorExists() As Boolean

        ''' <summary>
        ''' ARTransactions
        ''' </summary>
        ReadOnly Property Transactions() As IARTransactions

        ''' <summary>
        ''' ReceiptInfo
        ''' </summary>
        ReadOnly Property ReceiptInfo() As IOrderReceiptInfoViewList

        ''' <summary>
        ''' AutoReturn Line
        ''' </summary>
        Property AutoReturn() As Boolean

        ''' <summary>
        ''' Flag to determine when order calculations will be processed
        ''' </summary>
        Property DeferOrderCalculations() As Boolean

        ''' <summary>
        ''' The RateStructure code which is selected in master.
        ''' </summary>
        Property RateStructure As ICode

        ''' <summary>
        ''' The RateStructure code which is selected in master. As a string
        ''' </summary>
        Property RateStructureString As String
        ''' <summary>
        ''' The enumerated currency code
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CurrencyCode() As CALNENIX.API.Core.ICode


        ''' <summary>
        ''' The currency string
        ''' </summary>
        Property CurrencyCodeString As String


        ''' <summary>
        ''' KeyCode
        ''' </summary>
        Property KeyCode() As String

        ''' <summary>
        ''' ListCode
        ''' </summary>
        Property ListCode() As String

        ''' <summary>
        ''' MarketCode
        ''' </summary>
        Property MarketCode() As String

        ''' <summary>
        ''' Read-only counterparts of the settable MarketCode, KeyCode and ListCode strings.
        ''' </summary>
        ReadOnly Property MarketCodeInfo() As IMarketingMarketMaster

        ReadOnly Property KeyCodeInfo() As IMarketingMailMaster

        ReadOnly Property ListCodeInfo() As IMarketingListMaster

        ''' <summary>
        ''' ShipAddressInfo
        ''' </summary>
        ReadOnly Property ShipAddressInfo() As ICustomerAddress

        ''' <summary>
        ''' BillAddressInfo
        ''' </summary>
        ReadOnly Property BillAddressInfo() As ICustomerAddress

        ''' <summary>
        ''' OrderMaster AnalysisInformation
        ''' </summary>
        ReadOnly Property OrderFinancialAnalysis() As IOrderFinancialAnalysis

        ReadOnly Property OrderDistributionSummaryInfo() As IOrderDistributionSummaryViewList

        ''' <summary>
        ''' The same list type whose Fill takes an order number and a Decimal line number.
        ''' </summary>
        ReadOnly Property OrderInvoiceSummaryInfo() As IOrderInvoiceSummaryViewList

        ReadOnly Property OrderLinesWithBillShipInfo() As IOrderDetailInfoViewList

        ''' <summary>
        ''' ARReceipts
        ''' </summary>
        ReadOnly Property ReceiptsToCreate() As IARReceipts

        ''' <summary>
        ''' Read-only, like BillAddressInfo and ShipAddressInfo.
        ''' </summary>
        ReadOnly Property BillAddressDetailInfo() As ICustomerAddressDetail
        ReadOnly Property ShipAddressDetailInfo() As ICustomerAddressDetail

        ''' <summary>
        ''' Order Master Cancellations
        ''' </summary>
        Property Cancellations() As ICancellations

        ''' <summary>
        ''' Read-only String, while RateStructure and RateStructureString are both settable.
        ''' </summary>
        ReadOnly Property QualifiedStructure() As String
        ''' <summary>
        ''' Settable, unlike the read-only TotalOrderAmount and OrderBalance.
        ''' </summary>
        Property AltOrderBalance() As Decimal
        Property TotalAltOrderAmount() As Decimal
        ''' <summary>
        ''' Settable, so the whole returns object can be replaced, unlike the read-only Details.
        ''' </summary>
        Property ReturnLineInfo() As IReturns
        ''' <summary>
        ''' A String, while RateStructure itself is an ICode.
        ''' </summary>
        Property RateStucturePriorToProductQualification() As String
        ''' <summary>
        ''' Both discount totals are read-only Decimals.
        ''' </summary>
        ReadOnly Property TotalDiscountAmount() As Decimal
        ReadOnly Property TotalAgencyDiscountAmount() As Decimal
        Property CouponCode() As String
        ReadOnly Property CanRenewOrder() As Boolean
        ReadOnly Property TotalWebBillMeNowOrderAmount() As Decimal
        ''' <summary>
        ''' Settable. It has the same type that OrderTransfer returns.
        ''' </summary>
        Property OrderTransfers() As IOrderTransfers
        ''' <summary>
        ''' Read-only flags; neither can be forced by a caller.
        ''' </summary>
        ReadOnly Property IsOrderMasterChange() As Boolean
        ReadOnly Property IsPOSBatchRequired() As Boolean

        ''' <summary>
        ''' AddProduct has four overloads: Long id, IOrderDetail, String code, and Long id plus
        ''' line-level ship customer. An Integer argument widens to Long and binds here, never to
        ''' the String overload. All of them return IOrderDetails, the collection type.
        ''' </summary>
        Function AddProduct(ByVal ProductId As Long) As IOrderDetails
        ''' <summary>
        '''  Gets the productcomponents wavied shios
        ''' </summary>
        Function GetProductComponentsWaiveShipping(ByVal lngPackageId As Long, ByVal lngProductId As Long) As String

        ''' <summary>
        ''' Check Component is exist in Parent Product 
        ''' </summary>
        Function IsComponentExistsInParentProduct(ByVal ProductID As Long, ByVal ComponentProductId As Long) As Boolean

        Function AddProduct(ByVal oDetail As IOrderDetail) As IOrderDetails

        ''' <summary>
        ''' Visual Basic names are case-insensitive, so a named argument may spell PArentLineNo in
        ''' any casing.
        ''' </summary>
        Function AddComponent(ByVal ProductId As Long, ByVal PArentLineNo As Integer) As IOrderDetails
        ''' <summary>
        ''' Overloaded below with an IOrderDetail parent, where SetRelatedLineNumber defaults to
        ''' False.
        ''' </summary>
        Function AddSubProduct(ByVal ProductId As Long, ByVal ParentLineNo As Integer) As Boolean
        ''' <summary>
        ''' A call with a single Boolean argument binds here as an exact match. CancelOrder() with
        ''' no arguments binds to the overload below.
        ''' </summary>
        Function CancelOrder(ByVal IsFromTransfer As Boolean, Optional ByVal OrderLineNo As Integer = 0) As ICancellations
        ''' <summary>
        ''' Optional defaults are compiled into each caller. Changing this 0 reaches already-built
        ''' callers only after they are recompiled.
        ''' </summary>
        Function CancelOrder(Optional ByVal OrderLineNo As Integer = 0) As ICancellations
        ''' <summary>
        ''' OrderLineNo is required here, unlike in Cancel, Reverse and Refund. The result is a
        ''' single IReturn, while ReturnLineInfo is the IReturns collection.
        ''' </summary>
        Function ReturnOrder(ByVal OrderLineNo As Integer, Optional ByVal QtyToBeReturned As Integer = 0) As CALNENIX.API.Core.IReturn
        ''' <summary>
        ''' ReverseOrder and RefundOrder have the same optional line parameter as CancelOrder, and
        ''' all three return ICancellations.
        ''' </summary>
        Function ReverseOrder(Optional ByVal OrderlineNo As Integer = 0) As ICancellations
        ''' <summary>
        ''' Function Used to recalculate the properties of orderdetail object
        ''' </summary>
        Function RecomputeOrderLines(ByVal PropertyName As String, ByVal PropertyValue As Object, Optional ByVal OrderLineNo As Integer = 0) As Boolean
        ''' <summary>
        ''' Omitting the argument passes False.
        ''' </summary>
        Function SetCustomerInfo(Optional ByVal IsBillCustomer As Boolean = False) As Boolean
        ''' <summary>
        ''' Takes the OrderCustomer enumeration, while IsCustomerValid takes a plain Integer.
        ''' </summary>
        Function SetAddressInfo(ByVal CustomerType As OrderCustomer) As Boolean
        Function GenerateInvoiceNoAndDueDate() As Boolean
        Function CalculateDiscountForOrder() As Boolean
        ''' <summary>
        ''' Omitting the line number passes 0. The same holds for CalculateShippingTaxForOrder.
        ''' </summary>
        Function CalculateTaxForOrder(Optional ByVal OrderLineNumber As Integer = 0) As Boolean
        ''' <summary>
        ''' Takes no line number, unlike the shipping tax calculation below it.
        ''' </summary>
        Function CalculateShippingForOrder() As Boolean
        Function CalculateShippingTaxForOrder(Optional ByVal OrderLineNumber As Integer = 0) As Boolean
        Function AddPaidBadge(ByVal BadgeProductId As Long, ByVal BoothLineNumber As Integer) As Boolean
        Function AddStandingOrderComponent(ByVal ParentLineNumber As Integer) As Boolean
        Function AddProduct(ByVal ProductCode As String) As IOrderDetails
        Function OnRateStructureChange() As Boolean
        Function OnKeyCodeChange() As Boolean
        Function OnShipCustomerChange() As Boolean
        Function OnBillAddressChange() As Boolean
        Function OnCurrencyChange() As Boolean
        Function OnShipAddressChange() As Boolean
        ''' <summary>
        ''' CustomerType is Integer, so an OrderCustomer value widens to it implicitly. Any other
        ''' Integer is also accepted, and no value is rejected at compile time.
        ''' </summary>
        Function IsCustomerValid(ByVal CustomerType As Integer, Optional ByVal oDetail As IOrderDetail = Nothing) As Boolean
        Function OnBillCustomerChange() As Boolean
        Function OnOrderStatusChange() As Boolean

        ''' <summary>
        ''' Method to Generate RenewalOrders
        ''' </summary>
        Function Renew(ByVal OrderLineNumber As Integer, ByVal RenewalDate As Date) As IOrderMaster
        ''' <summary>
        ''' Renew has three overloads. RenewalDate is a non-nullable Date, so passing Nothing
        ''' supplies the default Date value rather than leaving it unset.
        ''' </summary>
        Function Renew() As IOrderMaster
        ''' <summary>
        ''' Returns one IARReceipt, while ReceiptsToCreate is the IARReceipts collection.
        ''' </summary>
        Function CreateNewReceipt() As IARReceipt

        ''' <summary>
        ''' Returns the related line numbers packed into one String, not a collection, so callers
        ''' depend on its text format.
        ''' </summary>
        Function GetRelatedLineNos(ByVal ParentLineNo As Integer) As String
        Function ReCalculateOrderOnDelete() As Boolean
        Function Delete(ByVal OrderLineNumber As Integer) As Boolean
        Function RefundOrder(Optional ByVal OrderLineNo As Integer = 0) As ICancellations
        ''' <summary>
        ''' Method is used to add the Subproduct associated with the polymorphic parent product
        ''' </summary>
        Function AddSubProduct(ByVal oParentDetail As IOrderDetail, Optional ByVal SetRelatedLineNumber As Boolean = False) As Boolean
        Function DoesWebOrderHaveAdvancedShipping() As Boolean
        ''' <summary>
        ''' Omitting the line number passes 0.
        ''' </summary>
        Function IsTxnBalanced(Optional ByVal LineNumber As Integer = 0) As Boolean
        Function UpdateOrderDetailsInvoicePrintDate() As Boolean
        ''' <summary>
        ''' Returns the same type as the OrderTransfers property.
        ''' </summary>
        Function OrderTransfer(ByVal OrderLineNo As Integer) As IOrderTransfers
        ''' <summary>
        ''' TransferDate is a non-nullable Date and cannot be left unset.
        ''' </summary>
        Function ChangeDetailComponentsInfoOnTransfer(ByVal TransferredOrderLineNo As Integer, ByVal TransferToOrderLineNo As Integer, ByVal TransferDate As Date) As Boolean
        ''' <summary>
        ''' SortedList holds untyped keys and values, so reads need a cast under Option Strict On.
        ''' It keeps keys ordered and unique, so each key appears at most once.
        ''' </summary>
        Function GetComponentsList(ByVal ProductId As Long, ByVal OrderLineNo As Integer, ByVal StandingOrderComponents As Boolean) As SortedList

        ''' <summary>
        ''' A Sub, so the caller gets no success result.
        ''' </summary>
        Sub RemoveDirtyOrderLines()
        Function OnAdvertisingContractIdChange() As Boolean
        Function OnAdvertisingAgencyCustomerChange() As Boolean
        ''' <summary>
        ''' AdvId is Long here, while CreateDuplicateInsertionOrders takes the advertisement id as
        ''' Integer.
        ''' </summary>
        Function CreateInsertionDetails(ByVal strObjectsProdElements As StringObjects, ByVal strObjectsSurchargeIds As StringObjects, ByVal mediaType As String, ByVal AdvId As Long, ByVal AdvText As String) As Boolean
        ''' <summary>
        ''' Nineteen positional parameters, with adjacent Strings, Integers and Booleans of the same
        ''' type, so swapped arguments still compile; named arguments avoid this. intContractId is
        ''' Integer while AdvertisingContractId is Long. CInt throws OverflowException for any value
        ''' above 2,147,483,647.
        ''' </summary>
        Function CreateDuplicateInsertionOrders(ByVal CreateInsertionOption As DuplicateInsertionOrderCreationOption, ByVal strBillMasterId As String, ByVal intBillSubId As Integer, ByVal strAdvertiserMasterId As String, ByVal intAdvertiserSubId As Integer, ByVal strAgencyMasterId As String, ByVal intAgencySubId As Integer, ByVal intAdvertisementId As Integer, ByVal blnCopyProdServices As Boolean, ByVal blnCopySalesReps As Boolean, ByVal blnReCalcRateStructure As Boolean, ByVal htProducts As Hashtable, ByVal strObjectsIssueSeq As StringObjects, ByVal strObjectsTermDates As StringObjects, ByVal intNumberOfInsertions As Integer, ByVal strMediaType As String, ByVal blnIsClassifiedAd As Boolean, ByVal strObjectsClassifiedAdvertisers As StringObjects, ByVal intContractId As Integer) As Boolean
        Function AutoAdjust() As Boolean
        Function ReCalculateOrderOnAssociateMemberChange() As Boolean
        Function CreateAssociateProductLine(ByVal oAssociateProduct As IMembershipDuesScheduleDetailAssociate, ByVal oParentDetail As IOrderDetail, ByVal LineNumber As Integer) As IOrderDetail
        Function GetCustomerCurrency() As String
        ''' <summary>
        ''' Takes a String. CurrencyCode is an ICode, and CurrencyCodeString is its matching String
        ''' form.
        ''' </summary>
        Function IsBaseCurrency(ByVal Currency As String) As Boolean
        ''' <summary>
        ''' Three overloads. A price can be passed only with the three-argument form, and an Integer
        ''' price widens to Decimal.
        ''' </summary>
        Function AddFundEventProduct(ByVal FundEventProductID As Long, ByVal Quantity As Integer) As Boolean
        Function AddFundEventProduct(ByVal FundEventProductID As Long, ByVal Quantity As Integer, ByVal Price As Decimal) As Boolean
        Function AddFundEventProduct(ByVal FundEventProductID As Long) As Boolean
        Function IsCustomerCreditValid() As Boolean
        ''' <summary>
        ''' LineToBeCancelled is Long while other line parameters are Integer. Integer widens to
        ''' Long without a cast.
        ''' </summary>
        Function IsCancellationProforma(ByVal LineToBeCancelled As Long) As Boolean
        Function StandingOrderHasUnshippedComponents(ByVal LineToCheck As Integer) As Boolean
        Function IsStandingOrderProforma(ByVal OrderLineNo As Integer, ByVal CheckComponents As Boolean) As Boolean
        Function TerminateStandingOrder(ByVal OrderLineNo As Integer, ByVal IncludeUnshippedComponents As Boolean) As ICancellations
        Function CancelUnshippedStandingOrderComponents() As Boolean
        ''' <summary>
        ''' Returns line numbers in one String, like GetRelatedLineNos.
        ''' </summary>
        Function StandingOrderLineNos(ByVal MainLine As Integer, ByVal NonShippedOnly As Boolean, ByVal ShippedOnly As Boolean) As String
        Function StandingOrderShippedComponentsNo(ByVal LineToCheck As Integer) As Integer
        Function TransferSubscriptionToAlternateEdition(ByVal OrderLineNumber As Integer) As Boolean
        Function GetAuditedSubscriptionOrMemberBenefitProduct() As ISubscriptionProduct
        ''' <summary>
        ''' The tuple fields are only Item1 to Item3, with no names. Swapping the two Long fields
        ''' still compiles, so their position is the contract.
        ''' </summary>
        Sub AddRemovePremiums(ByVal oParentDetail As IOrderDetail, ByVal ProductTuples As Tuple(Of Long, Boolean, Long)())

        ReadOnly Property TransactionDetails As IARTransactionDetails

        Property POSWarehouseId() As String

        ReadOnly Property IsPaymentAllowed() As Boolean

        ReadOnly Property IsBillCreditStatusStop() As Boolean

        ReadOnly Property AdvertisingAgencyCustomer() As ICustomer

        ReadOnly Property AdvertisingMediaList() As CALNENIX.API.AdvertisingInfo.IAdvertisingMediaList

        ''' <summary>
        ''' The advertising rate card year code 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property AdvertisingRateCardYearCode() As CALNENIX.API.Core.ICode

        ''' <summary>
        ''' The advertising rate card year code as a string
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property AdvertisingRateCardYearCodeString() As String

        ''' <summary>
        ''' Flag used to identify whether the order auto refund or not
        ''' </summary>
        Property IsAutoRefund() As Boolean

        ''' <summary>
        ''' Flag to indicate if the fundraising amount needs to be given as credit to the employer
        ''' </summary>
        Property FundraisingGiveEmployerCreditFlag() As Boolean

        ReadOnly Property OrderAdvancedAdjustments() As IOrderAdvancedAdjustmentInfoList
        ''' <summary>
        ''' Invoice currency symbol
        ''' </summary>
        ReadOnly Property InvoiceCurrencySymbol() As String
        ''' <summary>
        ''' Base currency symbol
        ''' </summary>
        ReadOnly Property BaseCurrencySymbol() As String
        ''' <summary>
        ''' Order detail currency which was edited at the time 
        ''' </summary>
        Property LineCurrentlyEdited() As Integer
        ''' <summary>
        ''' Used to track currency info and status
        ''' </summary>
        Property OrderCreationStatus() As String

        ''' <summary>
        ''' Unapplied customer receipts and credits
        ''' </summary>
        ReadOnly Property CustomerUnappliedReceiptsAndCreditsList() As ICustomerUnappliedReceiptsAndCreditsList

        Property AutoTransferRecieptInfo() As String
        ReadOnly Property BillToCustomerHasCreditsOrUARs() As Boolean

        Property ShipSalesTerritory() As String

        Property BillSalesTerritory() As String
        ''' <summary>
        '''Returns whether inventory to be returned or disposed on the order return
        ''' </summary>
        Property IsReturnToInventory() As Boolean
        ''' <summary>
        ''' Hashtable is untyped, so values need a cast under Option Strict On. Reading a key that
        ''' is not present returns Nothing rather than throwing. The same applies to
        ''' UsedInventoryDetails and PreviousShipAmounts.
        ''' </summary>
        Property OrderTaxAddressIds() As Hashtable
        Property IsOrderCurrencyLocked() As Boolean
        ''' <summary>
        ''' CurrencyToDisplay comes from CALNENIX.Enumerations.OrderInfo.
        ''' </summary>
        Property AmountDisplayMode() As CurrencyToDisplay
        ReadOnly Property LockedCurrency() As String
        ReadOnly Property IsPaymentReceived() As Boolean
        ReadOnly Property DisplayCurrency() As String
        ReadOnly Property BaseCurrency() As String
        ReadOnly Property IsCurrencyCodeChanged() As Boolean
        ReadOnly Property TotalCouponAmount() As Decimal
        ''' <summary>
        ''' If these precisions are used as digit counts for Math.Round, its default midpoint rule
        ''' rounds to even: Math.Round(2.345D, 2) gives 2.34 and Math.Round(2.355D, 2) gives 2.36.
        ''' </summary>
        ReadOnly Property InvoiceCurrencyPrecision() As Integer
        ReadOnly Property BaseCurrencyPrecision() As Integer

        ''' <summary>
        ''' Types match BillMasterCustomerId (String) and BillSubCustomerId (Integer).
        ''' </summary>
        Property OldBillMasterCustomerId() As String
        Property OldBillSubCustomerId As Integer

        ''' <summary>
        ''' This type comes from CALNENIX.Interfaces, not from CALNENIX.API.
        ''' </summary>
        Property AdditionalRequests() As CALNENIX.Interfaces.IRequestSet

        Property ExpiredOrdersMessageResponse() As Integer
        Property IsRateStructureChangedManually() As Boolean
        Property UsedInventoryDetails() As Hashtable
        Property RefreshDisplayAmountProperties() As Boolean
        ''' <summary>
        ''' Both paid totals are read-only Decimals.
        ''' </summary>
        ReadOnly Property TotalOrderPaid() As Decimal
        Property DeferPaymentScheduleCalculation() As Boolean

        Property PosCounty() As String
        Property PosCity() As String
        ''' <summary>
        ''' Has no setter; the contract offers ResetSessionID instead.
        ''' </summary>
        ReadOnly Property SessionID() As String
        ReadOnly Property TotalOrderPaidInclDeferred() As Decimal
        Function ResetSessionID() As Boolean
        ReadOnly Property OrganizationInfo As IApplicationOrganization
        ReadOnly Property OrganizationUnitInfo As IApplicationOrganizationUnit
        ReadOnly Property CanEmployerMatchDonation() As Boolean
        Property IsCommentsUpdateRequired() As Boolean
        Property ReturnComments() As String
        Property OrderCreatedFrom() As String
        Property IgnoreRefetchOfDiscount() As Boolean
        ReadOnly Property IsCreditInfoExists() As Boolean
        ''' <summary>
        ''' Non-nullable Dates, so absence must be represented by some Date value.
        ''' </summary>
        Property NewTransferDetailCycleBeginDate() As Date
        Property NewTransferDetailCycleEndDate() As Date
        Property PreviousShipAmounts As Hashtable
        ReadOnly Property TotalWriteoffAmount As Decimal
        Property RefetchDiscountOnInvoicedLines As Boolean
        Property IsRecomputeFromReturn As Boolean
        ReadOnly Property CanBillPrimaryEmployer() As Boolean
        ReadOnly Property IsBilledToPrimaryEmployer() As Boolean
        ReadOnly Property IsShoppingCartOrder() As Boolean
        ''' <summary>
        ''' Used to identify whether the Marketcode is applied On line level or not.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property MarketCodeAppliedOnOrderline() As Boolean


        ''' <summary>
        ''' Line level ship master customer id which will be used for auditing
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property LineLevelShipMasterCustomerId() As String

        ''' <summary>
        ''' Line level ship sub customer id which will be used for auditing
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property LineLevelShipSubCustomerId() As Integer

        ''' <summary>
        ''' Used to identify whether Order containing a Free Shipping ID applied at line level through Marketcode ID, Copuon code or manually
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property QualifiedForFreeShipping() As Boolean

        ''' <summary>
        ''' Used to store the Free shipping ID for which the Shipping is to be waived off.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property FreeShippingID() As String

        ''' <summary>
        ''' Read-only, while QualifiedForFreeShipping is settable.
        ''' </summary>
        ReadOnly Property IsOrderEligibleForFreeShipping() As Boolean

        ''' <summary>
        ''' Used to track if the master ship address is changed
        ''' </summary>
        Property IsMasterShipAddressChanged As Boolean

        ''' <summary>
        ''' Used to track if the order method code is changed
        ''' </summary>
        Property IsOrderMethodCodeChanged As Boolean
        ''' <summary>
        ''' Used to identify if the Coupon Code has been entered
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property IsCouponCodeEntered() As Boolean

        ''' <summary>
        ''' Used to identify if the Marker Code has been entered
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property IsMarketCodeEntered() As Boolean

        ''' <summary>
        ''' Used to store the Free Shipping ID which is being applied through the Marketcode ID
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property MarketCodeFreeShippingId() As String

        ''' <summary>
        ''' Used to store the Free Shipping ID which is being applied through the coupon code
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property CouponFreeShippingId() As String

        ''' <summary>
        ''' Used to track Qualified free Shipping Id for the order
        ''' </summary>
        Property OrderQualifiedFreeShippingId() As String

        ''' <summary>
        ''' Used to check if the address is domestic
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property IsDomesticAddress() As Boolean

        ''' <summary>
        ''' Used to store the type of qualification used to qualitfy the free Shipping ID
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property FreeShippingQualificationType() As ICode

        ''' <summary>
        ''' SetFreeShippingQualifications also takes the qualification type as a String.
        ''' </summary>
        Property FreeShippingQualificationTypeString() As String

        ''' <summary>
        ''' Used to check if the manual Shipping is applied by user
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property ManualFreeShippingFlag() As Boolean

        ''' <summary>
        ''' Used to identify whether the order is eligble to apply the free Shipping Manually
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ReadOnly Property CanApplyFreeManualShipping() As Boolean

        ''' <summary>
        ''' Questionnaires Order Details
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ReadOnly Property QuestionnairesOrderDetails() As IOrderDetails
        ReadOnly Property QuestionnaireIndicator() As String
        ReadOnly Property QuestionnaireExist() As Boolean

        ''' <summary>
        ''' Instance of the Employer Master Customer
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property EmployerMasterCustomerId() As String

        ''' <summary>
        ''' Integer like the other sub customer ids. EmployerCustomer is read-only.
        ''' </summary>
        Property EmployerSubCustomerId() As Integer
        ReadOnly Property EmployerCustomer() As ICustomer
        ReadOnly Property IsBillCustomerMember As Boolean

        ReadOnly Property IsDirtyLineExists As Boolean

        ReadOnly Property PaymentSchedules As IOrderPaymentSchedules

        ''' <summary>
        ''' Only used with FCS, used to override the default transaction date
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property OverrideTransactionDateWithSaleDate As Boolean

        Property ActivateWebOrderFromBackOffice() As Boolean

        Property ExcludedChaptersFromWebJoin() As String

        ''' <summary>
        ''' to Store the Line No Of products other than subscription and member benefit products which are removed during renewal
        ''' </summary>
        Property LinesRemovedDuringRenewal As String

        ''' <summary>
        ''' A Sub, so unlike most Function members here it reports no success flag.
        ''' </summary>
        Sub RecalculatePaymentSchedule()
        ''' <summary>
        ''' Omitting the argument passes True, and that default is compiled into each caller.
        ''' </summary>
        Function ComputeAmountForDetails(Optional ComputeCouponAmount As Boolean = True) As Boolean
        Function CopySalesRepsToOtherCommissionableOrderLines(ByVal OrderDetailSalesRepId As Long) As Boolean
        Function ComputeAmountForDetailWithRefetchDiscountOnInvoicedLines() As Boolean
        Sub UseOnlyNewLinesForWebBillMeNow(ByVal Value As Boolean)
        Function Renew(ByVal OrderLineNumber As Integer, ByVal RenewalDate As Date, ByVal RenewalTransferOrderNo As String) As IOrderMaster
        Function SetPrimaryEmployerAsBillTo(ByVal Value As Boolean) As Boolean
        ''' <summary>
        ''' Both flags default to True. A single positional Boolean sets UseAdjustmentBatch only.
        ''' </summary>
        Function AutoAdjustForExistingPayment(Optional ByVal UseAdjustmentBatch As Boolean = True, Optional ByVal ConfirmAdjustment As Boolean = True) As Boolean

        Sub AddDefaultPremiums(ByVal oParentDetail As IOrderDetail)
        ''' <summary>
        ''' Takes two Strings, while GetShoppingCartShippingLocation returns four positional Strings
        ''' (Item1 to Item4), so the two are not the same shape.
        ''' </summary>
        Sub SetShoppingCartShippingLocation(ByVal PostalCode As String, ByVal Country As String)
        Function GetUpdatePurchasingGroup(ByVal Customer As ICustomer) As ICustomer
        Function GetShoppingCartShippingLocation() As Tuple(Of String, String, String, String)
        ''' <summary>
        ''' Line-level ship ids use the same String and Integer types as the order's
        ''' ShipMasterCustomerId and ShipSubCustomerId.
        ''' </summary>
        Function AddProduct(ByVal ProductId As Long, ByVal LineLevelShipMasterCustomerId As String, ByVal LineLevelShipSubCustomerId As Integer) As IOrderDetails

        ''' <summary>
        ''' Sets a free shipping id qualification 
        ''' </summary>
        ''' <param name="QualificationType"></param>
        ''' <param name="FreeShippingIdToFetch"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function SetFreeShippingQualifications(ByVal QualificationType As String, ByVal FreeShippingIdToFetch As String) As Boolean

        ''' <summary>
        ''' Apply or remove free shipping from the order
        ''' </summary>
        ''' <param name="ApplyFreeShipping"></param>
        ''' <remarks></remarks>
        Sub ApplyOrRemoveFreeManualShipping(ByVal ApplyFreeShipping As Boolean)
    End Interface
End Namespace
