' Describes the fund raising details of one order line. It covers plan type, stock gift data, a
' pledge schedule, soft credit and tribute customers, gift restrictions, matching gift links,
' event and auction ids, recurring gift settings and tribute acknowledgement recipient data. Every
' coded value comes as an ICode with a matching String member, and customers appear both as id
' pairs and as read-only ICustomer links. The interface also has methods that maintain matching
' gift links, each returning a Boolean, and a method that returns the tribute letter.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.FundRaisingInfo
Namespace OrderInfo
Public Interface IOrderFundRaisingDetail
    Inherits IBusinessObject

    Property OrderNumber As String
    Property OrderLineNumber As Integer
    Property PlanTypeCode As ICode
    Property PlanTypeCodeString As String
    Property ListDonorAs As String
    Property SpecialDebitAccount As String
    Property SpecialCreditAccount As String
    Property StockDescription As String
    Property StockShares As Long
    Property EstimatedValue As Decimal
    Property BrokerageFirm As String
    Property BrokerageContactName As String
    Property BrokerageContactPhone As String
    ''' <summary>
    ''' The pledge schedule is made up of the frequency code and string, the number of periods,
    ''' start and end dates, and InstallmentAmount.
    ''' </summary>
    Property PledgePaymentFrequencyCode As ICode
    Property PledgePaymentFrequencyCodeString As String
    Property PledgePeriods As Integer
    Property PledgeStartDate As DateTime
    Property PledgeEndDate As DateTime
    Property InstallmentAmount As Decimal
    ''' <summary>
    ''' SoftCreditMasterCustomer and SoftCreditSubCustomer form a master and sub id pair. The
    ''' read-only SoftCreditCustomer further down is the matching ICustomer member, and the
    ''' InTributeTo pair follows the same pattern.
    ''' </summary>
    Property SoftCreditMasterCustomer As String
    Property SoftCreditSubCustomer As Integer
    Property RestrictedGiftFlag As Boolean
    Property RestrictionPurpose As String
    Property RestrictionExpirationDate As DateTime
    Property CreateTransactionFlag As Boolean
    ''' <summary>
    ''' The audit fields and ConcurrencyId are read-only.
    ''' </summary>
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Long
    Property RecognizedFlag As Boolean
    Property StockSymbol As String
    Property TributeTypeCode As ICode
    Property TributeTypeCodeString As String
    Property InTributeToDescription As String
    Property InTributeToMasterCustomer As String
    Property InTributeToSubCustomer As Integer
    ''' <summary>
    ''' MatchingGiftOrderNumber with its line number, and GiftBeingMatchedOrderNumber with its line
    ''' number, each name another order line as an order and line pair.
    ''' </summary>
    Property MatchingGiftOrderNumber As String
    Property MatchingGiftOrderLineNumber As Integer
    Property GiftBeingMatchedOrderNumber As String
    Property GiftBeingMatchedOrderLineNumber As Integer
    Property CustomerFundRaisingMatchingGiftPlanID As Long
    Property RestrictedDonationRecognitionDate As DateTime

    ReadOnly Property SoftCreditCustomer() As ICustomer
    ReadOnly Property InTributeToCustomer() As ICustomer
    Property GiveTributeCustomerCreditFlag As Boolean
    Property AnonymousFlag As Boolean

    ReadOnly Property OrderDetail As IOrderDetail

    ''' <summary>
    ''' These are event, registrant, team and auction ids. FundRaisingAuctionItemInfo is the
    ''' read-only IFundRaisingAuctionItem member that sits beside the writable
    ''' FundRaisingAuctionItemId.
    ''' </summary>
    Property FndEventRegistrantID As Long
    Property FndEventDetailID As Long
    Property FndProspectMovesPlanID As String

    Property FundRaisingAuctionItemId As Long
    Property FundRaisingEventTeamID As Long
    ReadOnly Property FundRaisingAuctionItemInfo() As IFundRaisingAuctionItem
    Property FundRaisingEventMasterId As Long
    Property FundRaisingEventProductId As Long

    ''' <summary>
    ''' Recurring gift settings: a flag, the next gift date, and the frequency and status each as an
    ''' ICode and a string. NextRecurringGiftAmount appears at the end of the interface.
    ''' </summary>
    Property RecurringGiftFlag As Boolean
    Property NextRecurringGiftDate As DateTime
    Property GiftFrequencyCode As ICode
    Property GiftFrequencyCodeString As String
    Property RecurringGiftStatusCode As ICode
    Property RecurringGiftStatusCodeString As String

    ''' <summary>
    ''' RefreshMatchingGiftInfo takes no arguments and returns nothing. The read-only members after
    ''' it expose matching gift data as IOrderDetail links, an IOrderFundRaisingDetails collection,
    ''' amounts and display strings.
    ''' </summary>
    Sub RefreshMatchingGiftInfo()
    ReadOnly Property MatchingGiftOrderInfo() As IOrderDetail
    ReadOnly Property GiftBeingMatchedOrderInfo() As IOrderDetail
    Property InTributeToLabelName As String
    ReadOnly Property MatchedGiftOrders() As IOrderFundRaisingDetails
    ReadOnly Property MatchedDonationAmount() As Decimal
    ReadOnly Property FormattedOrderOrderLineNumber() As String
    ReadOnly Property MatchingGiftDonorName() As String
    ReadOnly Property MatchingGiftTotalAmount() As Decimal

    ''' <summary>
    ''' The Add, Update and Delete matching gift methods each take order number and Integer line
    ''' pairs and return a Boolean. The update takes SourceOrderNo and SourceOrderLineNo first, then
    ''' TragetOrderNo and TragetOrderLineNo.
    ''' </summary>
    Function AddMatchingGiftOrder(ByVal OrderNo As String, ByVal OrderLineNo As Integer) As Boolean
    Function UpdateMatchingGiftOrder(ByVal SourceOrderNo As String, ByVal SourceOrderLineNo As Integer, ByVal TragetOrderNo As String, ByVal TragetOrderLineNo As Integer) As Boolean
    Function DeleteMatchingGiftOrder(ByVal OrderNo As String, ByVal OrderLineNo As Integer) As Boolean
    ''' <summary>
    ''' OrderMaster and PlanDetails are read-only links to an IOrderMaster and an
    ''' ICustomerFundRaisingMatchingGiftPlan. ValueOnSaleDate and SaleDate are writable.
    ''' </summary>
    ReadOnly Property OrderMaster As IOrderMaster
    ReadOnly Property PlanDetails As ICustomerFundRaisingMatchingGiftPlan
    Property ValueOnSaleDate As Decimal
    Property SaleDate As DateTime

    ''' <summary>
    ''' These members hold the tribute acknowledgement recipient: a customer id pair, a date, name,
    ''' email, company and postal address, with country and prefix each as an ICode and a string.
    ''' </summary>
    Property TributeAcknowledgementMasterCustomerId() As String
    Property TributeAcknowledgementSubCustomerId() As Integer
    Property TributeAcknowledgementDate() As DateTime
    Property TributeAcknowledgementToFirstName() As String
    Property TributeAcknowledgementToLastName() As String
    Property TributeAcknowledgementToEmailAddress() As String
    Property TributeAcknowledgementToCompanyName() As String
    Property TributeAcknowledgementToAddress1() As String
    Property TributeAcknowledgementToAddress2() As String
    Property TributeAcknowledgementToCity() As String
    Property TributeAcknowledgementToState() As String
    Property TributeAcknowledgementToPostalCode() As String
    Property TributeMessage() As String
    Property TributeAcknowledgementToCountryCode() As ICode
    Property TributeAcknowledgementToCountryCodeString() As String
    Property TributeAcknowledgementToPrefix() As ICode
    Property TributeAcknowledgementToPrefixString() As String
    ''' <summary>
    ''' TributeDonationContactAcknowledgementLetterId is stored as an ICode and a string, while
    ''' GetTributeDonationContactAcknowledgementLetter returns an IApplicationStandardLetter object.
    ''' </summary>
    Property TributeDonationContactAcknowledgementLetterId() As ICode
    Property TributeDonationContactAcknowledgementLetterIdString() As String
    Property CompanyMatchesGiftFlag() As Boolean
    Property CompanyMatchingGift() As String
    ReadOnly Property TributeAcknowledgementCustomer() As ICustomer
    Property MatchingGiftCompanyName() As String
    Property MatchingGiftEmployeeName() As String
    Property IsAddressValidated() As Boolean
    Function GetTributeDonationContactAcknowledgementLetter() As IApplicationStandardLetter
    Property NextRecurringGiftAmount As Decimal

End Interface
End Namespace
