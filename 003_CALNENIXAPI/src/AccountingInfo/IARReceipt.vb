' Declares the receipt contracts for this namespace. IARReceipt is the editable receipt, with
' properties for customers, amounts, card, bank and terminal data, and a large Xfer group of
' properties and methods that move amounts between orders, lines and receipts. The read-only view
' interfaces IARReceiptInfoView, IARReceiptView and IARRefundInfoView carry query results, and
' each has a list interface typed to it. IARReceiptType describes one receipt type, and a receipt
' reaches it through ReceiptTypeInfo. A receipt reaches its transaction rows through Transactions,
' declared as IARTransactions.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CreditCardInfo

Namespace AccountingInfo
''' <summary>
''' It inherits IBusinessObject, so every receipt also carries that base contract. Callers can set
''' any member here except the ReadOnly ones, which are the Added/Changed audit fields,
''' ConcurrencyId, the linked customer, batch, detail and reversal objects, and every Is-prefixed
''' property.
''' </summary>
Public Interface IARReceipt
    Inherits IBusinessObject

    ' Properties Setters/Getters
    Property ReceiptNumber As Long
    ''' <summary>
    ''' OrganizationId and OrganizationUnitId appear as a pair on the receipt, its two receipt views
    ''' and IARReceiptType. IARReceiptTypes.Fill takes the pair as its first two arguments.
    ''' </summary>
    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property Batch As String
    ''' <summary>
    ''' The receipt type is exposed both as an ICode and as a plain string in ReceiptTypeCodeString.
    ''' ReceiptStatusCode and CheckTypeCode follow the same pairing, while IARReceiptType holds its
    ''' own ReceiptTypeCode only as a String.
    ''' </summary>
    Property ReceiptTypeCode() As ICode
    Property ReceiptTypeCodeString As String
    Property CurrencyCode As String
    Property Application As String
    ''' <summary>
    ''' Customers are keyed by a String master id plus an Integer sub id. The receipt holds two such
    ''' pairs, the plain one and the Bill one, and also exposes PayorCustomer and BillToCustomer as
    ''' ICustomer objects.
    ''' </summary>
    Property MasterCustomerId As String
    Property SubCustomerId As Integer
    Property BillMasterCustomerId As String
    Property BillSubCustomerId As Integer
    Property ReceiptDate As Date
    Property ReceiptStatusCode() As ICode
    Property ReceiptStatusCodeString As String
    Property ReceiptStatusDate As Date
    Property PostedFlag As Boolean
    ''' <summary>
    ''' BaseAmount and ActualAmount are separate writable Decimals, with Xrate and XrateDate stored
    ''' beside them. The same Base/Actual pairing repeats for the deferred and deposit amounts
    ''' further down.
    ''' </summary>
    Property BaseAmount As Decimal
    Property ActualAmount As Decimal
    Property Xrate As Decimal
    Property XrateDate As Date
    Property ReceiptReference As String
    Property POReference As String
    Property CheckReference As String
    Property CCReference As String
    ''' <summary>
    ''' The CC properties down to CCTransactionId are independent writable values. CCIssuerNumber is
    ''' an Integer here, but both receipt view interfaces expose it as a Decimal, so moving it
    ''' between the two needs a conversion.
    ''' </summary>
    Property CCExpirationDate As Date
    Property CCName As String
    Property CCAddress1 As String
    Property CCCity As String
    Property CCState As String
    Property CCPostalCode As String
    Property CCCountryCode As String
    Property CCAuthorization As String
    Property CCManualAuthFlag As Boolean
    Property CCRejectReason As String
    Property CCBatch As String
    Property CCIssuerNumber As Integer
    Property CCStartDate As Date
    Property CCSettlementNumber As String
    Property CCTransactionId As String
    Property Comments As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ''' <summary>
    ''' ConcurrencyId and the audit fields have no setter on this interface, so a caller cannot
    ''' change them through a receipt reference.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property CreditCardLevel2Info As ICreditCardLevel2Info
    ''' <summary>
    ''' Transactions links the receipt to its rows, and IARTransaction exposes ReceiptNumber and
    ''' ReceiptInfo in the other direction.
    ''' </summary>
    ReadOnly Property Transactions As IARTransactions
    Property DeferredCCAuthExpDate As Date
    Property CreditCardFlag As Boolean
    Property BaseDeferredAmount As Decimal
    Property ActualDeferredAmount As Decimal
    Property BaseDepositAmount As Decimal
    Property ActualDepositAmount As Decimal
    ReadOnly Property BillToCustomer As ICustomer
    ReadOnly Property PayorCustomer As ICustomer
    ReadOnly Property OrderBalanceAmount As Decimal
    ''' <summary>
    ''' UnappliedAmount can be written, while OrderBalanceAmount beside it is read-only.
    ''' </summary>
    Property UnappliedAmount As Decimal
    ''' <summary>
    ''' CurrencyCodeList and ReceiptTypeCodeList are settable, so a caller can replace the whole
    ''' list. PersonalIdentifierList and the check-type list further down are read-only.
    ''' </summary>
    Property CurrencyCodeList As ICodeList
    ReadOnly Property BatchInfo As Accountinginfo.IARBatch
    Property ReceiptTypeCodeList As ICodeList
    ReadOnly Property IsCreditCardReceipt As Boolean
    ReadOnly Property ReceiptDetails As IReceiptDetails
    ReadOnly Property IsReceiptEditable As Boolean
    ReadOnly Property ReceiptOrderlineInfo As IAROrderlineSummaryViewList
    ReadOnly Property ReceiptReversals As IReceiptReversals
    ReadOnly Property IsReversible As Boolean
    ReadOnly Property IsChargeBack As Boolean
    ReadOnly Property IsPreSettled As Boolean
    ReadOnly Property IsRefundProcessed As Boolean
    ''' <summary>
    ''' The XferFrom Decimals (sales, this receipt, other receipts, order balance, available,
    ''' transfer, balance after) roughly mirror the XferTo group (sales, receipt, order balance,
    ''' transfer, balance after). All of them are writable and independent of one another on this
    ''' interface.
    ''' </summary>
    Property XferFromSalesAmt As Decimal
    Property XferFromThisReceiptAmt As Decimal
    Property XferFromOtherReceiptsAmt As Decimal
    Property XferFromOrderBalanceAmt As Decimal
    Property XferFromAvailForTransferAmt As Decimal
    Property XferFromTransferAmt As Decimal
    Property XferFromBalanceAfterXferAmt As Decimal
    ''' <summary>
    ''' These five ICodeList properties supply the choices for transfer mode, order number, receipt
    ''' number, and the from and to line numbers. Each one is settable as well as readable.
    ''' </summary>
    Property XferTransferModeList As ICodeList
    Property XferOrderNumberList As ICodeList
    Property XferReceiptNumberList As ICodeList
    Property XferOrderLineNumberFromList As ICodeList
    Property XferOrderLineNumberToList As ICodeList
    Property XferToSalesAmt As Decimal
    Property XferToReceiptAmt As Decimal
    Property XferToOrderBalanceAmt As Decimal
    Property XferToTransferAmt As Decimal
    Property XferToBalanceAfterTransferAmt As Decimal
    ''' <summary>
    ''' Each side of a transfer is a String order number paired with an Integer line number. The
    ''' CreateReceiptTransfer methods take their parameters in the same shape.
    ''' </summary>
    Property XferOrderNumberFrom As String
    Property XferOrderLineNumberFrom As Integer
    Property XferOrderNumberTo As String
    Property XferOrderLineNumberTo As Integer
    Property XferPopulateFromOrder As Boolean
    Property XferPopulateToOrder As Boolean
    Property XferTransferMode As String
    Property XferFromShipToName As String
    Property XferFromBillToName As String
    Property XferFromProductDesc As String
    Property XferToProductDesc As String
    Property XferToBillToName As String
    Property XferToShipToName As String
    ''' <summary>
    ''' The XferTo bill and ship customers use the same String master id and Integer sub id keys as
    ''' the receipt's own customer pairs.
    ''' </summary>
    Property XferToBillMasterCustomerId As String
    Property XferToBillSubCustomerId As Integer
    Property XferToShipMasterCustomerId As String
    Property XferToShipSubCustomerId As Integer
    Property PaymentAmount As Decimal
    Property CCReferenceDecrypted As String
    Property PartialCCAccountNumber As String
    Property Cvv2Number As String
    Property CCManualAuthorizationCode As String
    Property XferToDeferredAmountNotCollected As Decimal
    ReadOnly Property IsReceiptAlreadyTransferred As Boolean
    ReadOnly Property ReceiptTypeInfo As IARReceiptType
    ReadOnly Property BatchDetailInfo As Accountinginfo.IARBatchDetail
    ReadOnly Property CreditCardReqAnswers As ICreditCardReqAnswers
    Property IPAddress As String
    Property PayorHasCreditCardOfRecord As Boolean
    Property PayorCanMakeThisCreditCardOfRecord As Boolean
    Property BankAccountNumber As String
    Property BankRoutingNumber As String
    Property CheckTypeCode() As ICode
    Property CheckTypeCodeString As String
    Property FederalTaxId As String
    Property DriversLicenseNumber As String
    Property DriversLicenseStateCode As String
    Property BirthDate As Date
    ReadOnly Property IsEcheckReceipt As Boolean
    ''' <summary>
    ''' Each side of a transfer carries its own currency code, Xrate and XrateDate.
    ''' XferAmountInReceiptCurrency is a separate Decimal beside them.
    ''' </summary>
    Property XferToOrderCurrencyCode As String
    Property XferToOrderXrate As Decimal
    Property XferToOrderXrateDate As Date
    Property XferFromOrderXrateDate As Date
    Property XferFromOrderXrate As Decimal
    Property XferFromOrderCurrencyCode As String
    Property XferAmountInReceiptCurrency As Decimal
    Property PersonalIdentifier As String
    ReadOnly Property PersonalIdentifierList As ICodeList
    Property OriginalReceiptNumber As Long
    Property SessionID As String
    Property CustomerCreditCardProfileId As Long
    ReadOnly Property ReceiptChargedbackFlag As Boolean
    ''' <summary>
    ''' The deferred CC Xfer amounts form a From group and a To group, in the same way as the plain
    ''' Xfer amounts above.
    ''' </summary>
    Property XferFromDeferredCCAmount As Decimal
    Property XferFromOtherReceiptsDeferredCCAmt As Decimal
    Property XferFromDeferredCCAvailForTransferAmt As Decimal
    Property XferFromDeferredCCTransferAmt As Decimal
    Property XferToDeferredCCReceiptAmt As Decimal
    Property XferToDeferredCCTransferAmt As Decimal
    ReadOnly Property ReceiptTypeDescription As String
    ReadOnly Property PayorChangeHistory As IOrderPayorAudits
    ReadOnly Property CanViewPayorChangeHistory As Boolean
    Property PreviousAuthorizationId As Long
    Property PhoneNumber As String
    Property EmailAddress As String
    ReadOnly Property VantivCheckTypeList As ICodeList
    Property CCBillingDescription As String
    Property CCPhoneBillingDescription As String
    Property CCURLBillingDescription As String
    Property CCCityBillingDescription As String
    Property TotalDepositTax As Decimal
    Property TotalDeferredTax As Decimal
    ReadOnly Property IsPayPalReceipt As Boolean
    Property PaypalTransactionId As String
    Property AuthorizationRecyclingEndDate As Date
    Property PaypalPayorId As String
    Property PaypalToken As String
    Property AutoRenewToCCFlag As Boolean
    ''' <summary>
    ''' Each entry is an order number with a line number, for example Tuple.Create("1001", 2). The
    ''' array overload of AddOrderLineToPayWithReceipt takes the same tuple type, so this list can
    ''' be passed to it with ToArray().
    ''' </summary>
    Property OrderNumberAndLinesForAutoRenew As List(Of Tuple(Of String, Integer))
    Property ShowCreditCardActivitiesGroup As Boolean
    Property ShowAuthorizeCreditCardTask As Boolean

    ' POS interface Stuff
    Property POSTrackData As String
    ''' <summary>
    ''' All terminal fields are plain strings except POSIsKiosk. GetCardNumberFromTrackData takes a
    ''' track-data string and returns a string.
    ''' </summary>
    Property POSCapability As String
    Property POSEntryMode As String
    Property POSCardholderID As String
    Property POSTerminalID As String
    Property POSIsKiosk As Boolean
    Property AddCCToOrderLine As Boolean

    ''' <summary>
    ''' This is one of three overloads. The others take an IOrderDetail or an array of (order
    ''' number, line) tuples, so one line or many can be added through the same name, and each
    ''' returns a Boolean.
    ''' </summary>
    Function AddOrderLineToPayWithReceipt(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer) As Boolean
    Function CreateReceiptTransferOrderToOrder(ByVal FromOrderNumber As String, ByVal ToOrderNumber As String) As Boolean
    Function CreateReceiptTransferChangePayor(ByVal PayorMasterCustomer As String, ByVal PayorSubCustomer As Integer, ByVal FromOrderNumber As String, ByVal ToOrderNumber As String) As Boolean
    ''' <summary>
    ''' Amount is Optional and defaults to 0 in both line-level overloads. The other overload
    ''' inserts UseAdjustmentBatch before Amount, so in a five-argument call the type of the fifth
    ''' argument decides which overload runs: a Decimal picks this one, and a Boolean picks the
    ''' other.
    ''' </summary>
    Function CreateReceiptTransferLineLevel(ByVal FromOrderNumber As String, ByVal FromOrderLineNumber As Integer, ByVal ToOrderNumber As String, ByVal ToOrderLineNumber As Integer, Optional ByVal Amount As Decimal = 0) As Boolean
    ''' <summary>
    ''' The result is a String, not a Boolean. IsReversalDateValid takes a Date of the same kind and
    ''' can be called before this.
    ''' </summary>
    Function ReverseReceiptAndSave(ByVal TransactionDate As Date, ByVal Comments As String) As String
    Function CreateReceiptTransferLineLevel(ByVal FromOrderNumber As String, ByVal FromOrderLineNumber As Integer, ByVal ToOrderNumber As String, ByVal ToOrderLineNumber As Integer, ByVal UseAdjustmentBatch As Boolean, Optional ByVal Amount As Decimal = 0) As Boolean
    ''' <summary>
    ''' There are three overloads. This one takes no arguments, one takes a
    ''' CustomerCreditCardProfileId, and one adds a receipt type code and ForceReceiptTypeChange.
    ''' Each returns a String.
    ''' </summary>
    Function RetrieveCreditCardOfRecord() As String
    Sub DefaultReceiptTypeIfCreditCardExists()

    'The following methods were added to support Tablet and Kiosk.
    Function ShowOpenOrder(ByVal OrderNumber As String) As Boolean
    ''' <summary>
    ''' The result is a Decimal, unlike the Boolean results of the methods around it. If the
    ''' optional arguments are omitted, OrderNumber is Nothing, OrderLineNumber is 0 and
    ''' ProcessOverPayment is False.
    ''' </summary>
    Function ApplyCash(ByVal Amount As Decimal, Optional ByVal OrderNumber As String = Nothing, Optional ByVal OrderLineNumber As Integer = 0, Optional ByVal ProcessOverPayment As Boolean = False) As Decimal
    Function ShowOpenOrders() As Boolean
    Function ShowOpenOrderByInvoice(ByVal InvoiceNumber As String) As Boolean
    Function CreateRapidReceiptForOrder(ByVal OrderNumber As String) As Boolean
    Function CreateRapidReceiptForInvoice(ByVal InvoiceNumber As String) As Boolean
    Function CreateLineReceiptTransferChangePayor(ByVal PayorMasterCustomer As String, ByVal PayorSubCustomer As Integer, ByVal FromOrderNumber As String, ByVal FromOrderLineNumber As Integer, ByVal ToOrderNumber As String, ByVal ToOrderLineNumber As Integer) As Boolean
    ''' <summary>
    ''' FromOrderLineNumber defaults to 0 when omitted, so the one-argument call passes only an
    ''' order number.
    ''' </summary>
    Function CreateReceiptTransferUnappliedReceipt(ByVal FromOrderNumber As String, Optional ByVal FromOrderLineNumber As Integer = 0) As Boolean
    ''' <summary>
    ''' The parameterless AuthorizeCreditCard and AuthorizeCreditCardAndSave declared further down
    ''' overload these two, so callers can leave out the validation-issue flag.
    ''' </summary>
    Function AuthorizeCreditCard(ByVal addAuthorizationOrRejectionValidationIssue As Boolean) As Boolean
    Function SaveCreditCardOfRecord() As String
    Function AuthorizeCreditCardAndSave(addAuthorizationOrRejectionValidationIssue As Boolean) As Boolean
    ''' <summary>
    ''' PreValidateCreditCardReceipt returns a String, while PreValidateCreditAndAuthorize returns a
    ''' Boolean.
    ''' </summary>
    Function PreValidateCreditCardReceipt() As String
    Function IsReversalDateValid(ReversalDate As Date) As Boolean
    Function IsTransferDateValid() As Boolean
    Function ShowOrder(ByVal OrderNumber As String) As Boolean
    Function InitializeReceiptDetails() As Boolean
    Function AuthorizeCreditCard() As Boolean
    Function AuthorizeCreditCardAndSave() As Boolean
    Function InitializeFarTxns() As Boolean
    Sub DefaultReceiptCurrencyCode(ByVal CurrencyCode As String)
    Function PreValidateCreditAndAuthorize() As Boolean
    ''' <summary>
    ''' ShowOpenOrder has four overloads: a String order number or an IOrderMaster, each with or
    ''' without the zero-dollar flag. A call that passes a literal Nothing as the first argument
    ''' plus one Boolean matches both the String form and the IOrderMaster form, so the compiler
    ''' rejects it as ambiguous unless the argument is typed.
    ''' </summary>
    Function ShowOpenOrder(OrderMaster As IOrderMaster, RefreshTxns As Boolean) As Boolean
    Function AddOrderLineToPayWithReceipt(ByVal oDetail As IOrderDetail) As Boolean
    Function AddOrderLineToPayWithReceipt(ByVal OrderNumberAndLines As Tuple(Of String, Integer)()) As Boolean

    Function ShowOpenOrder(ByVal OrderNumber As String, ByVal ShowZeroDollorLines As Boolean) As Boolean
    Function ShowOpenOrder(OrderMaster As IOrderMaster, RefreshTxns As Boolean, ShowZeroDollorLines As Boolean) As Boolean
    Function ShowOpenOrders(ShowZeroDollorOrderLines As Boolean) As Boolean
    Sub RemoveUnpaidRows()
    Function RetrieveCreditCardOfRecord(CustomerCreditCardProfileId As Long) As String
    Function GetSavedCreditCards() As ICustomerOrderBatchDetailCreditCardViewList
    Function RetrieveCreditCardOfRecord(CustomerCreditCardProfileId As Long, ReceiptTypeCode As String, ForceReceiptTypeChange As Boolean) As String
    Sub FillCCBillingDescription()
    Function GetCardNumberFromTrackData(TrackData As String) As String

End Interface

''' <summary>
''' This is a read-only projection that combines receipt and order fields. Its order fields differ
''' in type from IARReceipt: OrderLineNumber is a Decimal, and OrderBaseAmount and the order bill
''' and ship sub customer ids are Strings.
''' </summary>
Public Interface IARReceiptInfoView
    Inherits IBusinessObject

    ReadOnly Property ReceiptNumber As Long
    ReadOnly Property OrganizationId As String
    ReadOnly Property OrganizationUnitId As String
    ReadOnly Property Batch As String
    ReadOnly Property ReceiptTypeCode As ICode
    ReadOnly Property ReceiptTypeCodeString As String
    ReadOnly Property BaseAmount As Decimal
    ReadOnly Property CurrencyCode As String
    ReadOnly Property ActualAmount As Decimal
    ReadOnly Property MasterCustomerId As String
    ReadOnly Property SubCustomerId As Integer
    ReadOnly Property PayorLabelName As String
    ReadOnly Property PayorSearchName As String
    ReadOnly Property BillMasterCustomerId As String
    ReadOnly Property BillSubCustomerId As Integer
    ReadOnly Property OrderNumber As String
    ReadOnly Property OrderLineNumber As Decimal
    ReadOnly Property OrderBaseAmount As String
    ReadOnly Property OrderBillMasterCustomer As String
    ReadOnly Property OrderBillSubCustomer As String
    ReadOnly Property OrderBillLabelName As String
    ReadOnly Property OrderBillSearchName As String
    ReadOnly Property OrderShipMasterCustomer As String
    ReadOnly Property OrderShipSubCustomer As String
    ReadOnly Property ReceiptStatusCode As ICode
    ReadOnly Property ReceiptStatusCodeString As String
    ReadOnly Property ReceiptStatusDate As Date
    ReadOnly Property Application As String
    ReadOnly Property PostedFlag As Boolean
    ReadOnly Property ReceiptReference As String
    ReadOnly Property POReference As String
    ReadOnly Property CheckReference As String
    ReadOnly Property CCReference As String
    ReadOnly Property CCExpirationDate As Date
    ReadOnly Property CCName As String
    ReadOnly Property CCCity As String
    ReadOnly Property CCState As String
    ReadOnly Property CCPostalCode As String
    ReadOnly Property CCCountryCode As String
    ReadOnly Property CCAuthorization As String
    ReadOnly Property CCManualAuthFlag As Boolean
    ReadOnly Property CCIssuerNumber As Decimal
    ReadOnly Property CCStartDate As Date
    ReadOnly Property CCSettlementNumber As String
    ReadOnly Property OrderShipLabelName As String
    ReadOnly Property ReceiptDate As Date
    ReadOnly Property ExchangeRate As Decimal
    ReadOnly Property ExchangeRateDate As Date
    ReadOnly Property PaymentAmount As Decimal
    ReadOnly Property PayorCustomer As ICustomer
    ReadOnly Property CCAddress1 As String

End Interface

''' <summary>
''' Shadows hides the base collection's Item, so indexing through this interface returns
''' IARReceiptInfoView. CreateNew, AddNew, Add and Remove are typed the same way, and Add returns an
''' Integer.
''' </summary>
Public Interface IARReceiptInfoViewList
    Inherits IBusinessObjectCollection

    Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IARReceiptInfoView
    Overloads Function CreateNew() As IARReceiptInfoView
    Overloads Function AddNew() As IARReceiptInfoView
    Overloads Function Add(ByVal Item As IARReceiptInfoView) As Integer
    Overloads Sub Remove(ByVal Item As IARReceiptInfoView)

End Interface

''' <summary>
''' CreditCardReceiptFlag, eCheckReceiptFlag and the third receipt-kind flag are independent
''' writable Booleans. IARReceipt exposes matching read-only Is-prefixed checks.
''' </summary>
Public Interface IARReceiptType
    Inherits IBusinessObject

    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property Description As String
    Property WebDescription As String
    Property Availability As ICode
    Property AvailabilityString As String
    Property WebUsage As Integer
    Property DisplayOrder As Integer
    ''' <summary>
    ''' CCStartDigits and CCLength are strings, not numbers, so a reader that needs a numeric length
    ''' must parse it.
    ''' </summary>
    Property CCStartDigits As String
    Property CCLength As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    Property CreditCardReceiptFlag As Boolean
    Property DefaultForNewBatchFlag As Boolean
    Property ReceiptTypeCode As String
    Property PaymentHandler() As ICode
    Property PaymentHandlerString() As String
    ReadOnly Property GLCashAccounts As GeneralLedgerInfo.IGLCashAccounts
    Property ValidateCheckDigitFlag As Boolean
    ReadOnly Property SwitchOrSoloCardFlag As Boolean
    Property CreditCardTypeCode As ICode
    Property CreditCardTypeCodeString As String
    ReadOnly Property Merchants As ApplicationInfo.IApplicationInterfaceParameterMasters
    Property eCheckReceiptFlag As Boolean
    Property ActiveFlag As Boolean
    Function IsCreditCardNumberValidForReceiptType(ByVal CreditCardNumber As String) As Boolean
    Property PayPalReceiptFlag As Boolean

End Interface

Public Interface IARReceiptTypes
    Inherits IBusinessObjectCollection

    Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IARReceiptType

    Overloads Function CreateNew() As IARReceiptType
    Overloads Function AddNew() As IARReceiptType
    Overloads Function Add(ByVal Item As IARReceiptType) As Integer
    Overloads Sub Remove(ByVal Item As IARReceiptType)
    Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ReceiptTypeCode As String)
    ReadOnly Property CCProcessingInterface() As ICCProcessingInterface
    ''' <summary>
    ''' The result is an array, so one card number can map to several strings.
    ''' </summary>
    Function GetValidReceiptTypesForCreditCard(ByVal CreditCardNumber As String) As String()

End Interface

''' <summary>
''' This is the read-only counterpart of IARReceipt. It names the rate fields ExchangeRate and
''' ExchangeRateDate, and adds fields that IARReceipt lacks, such as OriginalCCReference,
''' CCReferenceStartDigits and CCReferenceEndDigits.
''' </summary>
Public Interface IARReceiptView
    Inherits IBusinessObject

    ReadOnly Property ReceiptNumber As Long
    ReadOnly Property OrganizationId As String
    ReadOnly Property OrganizationUnitId As String
    ReadOnly Property Batch As String
    ReadOnly Property ReceiptTypeCode As ICode
    ReadOnly Property ReceiptTypeCodeString As String
    ReadOnly Property CurrencyCode As String
    ReadOnly Property Application As String
    ReadOnly Property MasterCustomerId As String
    ReadOnly Property SubCustomerId As Integer
    ReadOnly Property BillMasterCustomerId As String
    ReadOnly Property BillSubCustomerId As Integer
    ReadOnly Property ReceiptDate As Date
    ReadOnly Property ReceiptStatusCode As ICode
    ReadOnly Property ReceiptStatusCodeString As String
    ReadOnly Property ReceiptStatusDate As Date
    ReadOnly Property PostedFlag As Boolean
    ReadOnly Property BaseAmount As Decimal
    ReadOnly Property ActualAmount As Decimal
    ReadOnly Property ExchangeRate As Decimal
    ReadOnly Property ExchangeRateDate As Date
    ReadOnly Property ReceiptReference As String
    ReadOnly Property POReference As String
    ReadOnly Property CheckReference As String
    ReadOnly Property CCReference As String
    ReadOnly Property CCExpirationDate As Date
    ReadOnly Property CCName As String
    ReadOnly Property CCAddress1 As String
    ReadOnly Property CCCity As String
    ReadOnly Property CCState As String
    ReadOnly Property CCPostalCode As String
    ReadOnly Property CCCountryCode As String
    ReadOnly Property CCAuthorization As String
    ReadOnly Property CCManualAuthFlag As Boolean
    ReadOnly Property CCRejectReason As String
    ReadOnly Property CCBatch As String
    ReadOnly Property CCIssuerNumber As Decimal
    ReadOnly Property CCStartDate As Date
    ReadOnly Property CCSettlementNumber As String
    ReadOnly Property CCTransactionId As String
    ReadOnly Property Comments As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property DeferredCCAuthExpDate As Date
    ReadOnly Property CreditCardFlag As Boolean
    ReadOnly Property BaseDeferredAmount As Decimal
    ReadOnly Property ActualDeferredAmount As Decimal
    ReadOnly Property BaseDepositAmount As Decimal
    ReadOnly Property ActualDepositAmount As Decimal
    ReadOnly Property NachaTraceNumber As Long
    ReadOnly Property PartialCCAccountNumber As String
    ReadOnly Property OriginalCCReference As String
    ReadOnly Property CCReferenceStartDigits As String
    ReadOnly Property CCReferenceEndDigits As String
    ReadOnly Property BillToCustomer As ICustomer
    ReadOnly Property PayorCustomer As ICustomer
    ReadOnly Property ReceiptOrderlineInfo As IAROrderlineSummaryViewList
    ReadOnly Property PresettledFlag As Boolean

End Interface

Public Interface IARReceiptViewList
    Inherits IBusinessObjectCollection

    Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IARReceiptView
    Overloads Function CreateNew() As IARReceiptView
    Overloads Function AddNew() As IARReceiptView
    Overloads Function Add(ByVal Item As IARReceiptView) As Integer
    Overloads Sub Remove(ByVal Item As IARReceiptView)
    ''' <summary>
    ''' This list is filled by a single Long receipt number.
    ''' </summary>
    Overloads Sub Fill(ByVal ReceiptNumber As Long)

End Interface

Public Interface IARReceipts
    Inherits IBusinessObjectCollection

    Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IARReceipt

    Overloads Function CreateNew() As IARReceipt
    Overloads Function AddNew() As IARReceipt
    Overloads Function Add(ByVal Item As IARReceipt) As Integer
    Overloads Sub Remove(ByVal Item As IARReceipt)
    Overloads Sub Fill(ByVal ReceiptNumber As Long)
    Property IsFAR002() As Boolean
    ''' <summary>
    ''' Every argument is optional, so Fill() with no arguments binds here and passes Nothing or 0
    ''' throughout. A single Long argument binds to the receipt-number overload above.
    ''' </summary>
    Overloads Sub Fill(Optional ByVal BillMasterCustomerId As String = Nothing, Optional BillSubCustomerId As Integer = 0, Optional ByVal ShipMasterCustomerId As String = Nothing, Optional ByVal ShipSubCustomerId As Integer = 0, Optional ByVal OrderNumber As String = Nothing, Optional ByVal InvoiceNumber As String = Nothing)
    ''' <summary>
    ''' The CreateReceiptForUnsavedOrder overloads grow from 3 to 2, 7 and 9 parameters. Each one
    ''' keeps the leading arguments of the shorter forms and appends new ones, ending with
    ''' CurrencyCode and CCNo.
    ''' </summary>
    Sub CreateReceiptForUnsavedOrder(OrderMasters As IOrderMasters, ReceiptTypeCodeString As String, AmountToBePaid As Decimal)
    Sub CreateReceiptForUnsavedOrder(OrderMasters As IOrderMasters, ReceiptTypeCodeString As String)
    Sub CreateReceiptForUnsavedOrder(OrderMasters As IOrderMasters, ReceiptTypeCodeString As String, AmountToBePaid As Decimal, NewOrderLinesOnly As Boolean, ExcludeBillMeLater As Boolean, UseCreditCardOfRecord As Boolean, CustomerCreditCardProfileId As Long)
    Function SetCreditCardOfRecordForWeb(CustomerCreditCardProfileId As Long) As Boolean
    Sub CreateReceiptForUnsavedOrder(OrderMasters As IOrderMasters, ReceiptTypeCodeString As String, AmountToBePaid As Decimal, NewOrderLinesOnly As Boolean, ExcludeBillMeLater As Boolean, UseCreditCardOfRecord As Boolean, CustomerCreditCardProfileId As Long, CurrencyCode As String, CCNo As String)

End Interface

''' <summary>
''' VoucherSubCustomerId and ReceiptSubCustomerId are Strings here, while BillSubCustomerId and
''' ShipSubCustomerId are Integers.
''' </summary>
Public Interface IARRefundInfoView
    Inherits IBusinessObject

    ReadOnly Property TransactionDate As Date
    ReadOnly Property VoucherNumber As Long
    ReadOnly Property RefundAmount As Decimal
    ReadOnly Property VoucherLabelName As String
    ReadOnly Property VoucherStatusCode As ICode
    ReadOnly Property VoucherStatusCodeString As String
    ReadOnly Property Comments As String
    ReadOnly Property VoucherMasterCustomerId As String
    ReadOnly Property VoucherSubCustomerId As String
    ReadOnly Property CheckDate As Date
    ReadOnly Property CheckNumber As String
    ReadOnly Property CreditCardFlag As Boolean
    ReadOnly Property CCAuthorization As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property BillMasterCustomerId As String
    ReadOnly Property BillSubCustomerId As Integer
    ReadOnly Property ShipMasterCustomerId As String
    ReadOnly Property ShipSubCustomerId As Integer
    ReadOnly Property OrderNumber As String
    ReadOnly Property InvoiceNumber As String
    ReadOnly Property ReceiptMasterCustomerId As String
    ReadOnly Property ReceiptSubCustomerId As String

End Interface

Public Interface IARRefundInfoViewList
    Inherits IBusinessObjectCollection

    Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IARRefundInfoView
    Overloads Function CreateNew() As IARRefundInfoView
    Overloads Function AddNew() As IARRefundInfoView
    Overloads Function Add(ByVal Item As IARRefundInfoView) As Integer
    Overloads Sub Remove(ByVal Item As IARRefundInfoView)

End Interface

End Namespace
