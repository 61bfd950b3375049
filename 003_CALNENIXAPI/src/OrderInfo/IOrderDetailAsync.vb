' Declares the contract for one order line held in a staging area until it is processed into a
' production order. It inherits IBusinessObject and points back to its parent staged order through
' OrderMasterAsyncId and the read-only OrderMasterAsync. It carries donation, solicitor, pledge,
' recurring gift and processing fields. Members such as ProductInfo, Solicitor, the descriptions
' and the processing status list are declared read-only, so callers can only read them through
' this interface.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailAsync
        Inherits IBusinessObject


#Region "Properties"

        Property OnsiteOrderLineNumber As Decimal
        ''' <summary>
        ''' Key of the parent staged order. Together with OnsiteOrderLineNumber it forms the
        ''' argument pair that IOrderDetailAsyncs.Fill takes.
        ''' </summary>
        Property OrderMasterAsyncId As Long
        Property LoadNumber As Decimal
        Property MappedApproachFlag As Boolean
        Property ProductMapId As Long
        Property ProductId As Long
        Property Description As String
        Property Amount As Decimal
        Property BidNumber As String
        Property ItemId As Long
        Property SubItemId As Long
        ''' <summary>
        ''' Paired with LineStatusCodeString as an ICode and String pair. The same pairing repeats
        ''' for the pledge payment frequency, processing status, gift frequency and recurring gift
        ''' status codes, so either form can be set.
        ''' </summary>
        Property LineStatusCode As ICode
        Property LineStatusCodeString As String
        Property ReceivedAtSiteFlag As Boolean
        Property Comments As String
        Property Campaign As String
        Property Fund As String
        Property Appeal As String
        Property FundEventTeamId As Long
        Property WalkerMasterCustomerId As String
        Property WalkerSubCustomerId As Integer
        Property FundRaisingEventId As Long
        Property FundRaisingEventDetailId As Long

        ''' <summary>
        ''' Overloads redeclares the audit and concurrency members of IBusinessObject here as
        ''' read-only, with these exact types.
        ''' </summary>
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ConcurrencyId As Long

        Property AnonymousFlag As Boolean
        Property ListDonorAs As String
        Property ListCode As String
        Property KeyCode As String
        Property MarketCode As String
        Property SolicitorMastCust As String
        Property SolicitorSubCust As Integer

        Property ExistingPledgePaymentFlag As Boolean
        Property TotalPledgeAmount As Decimal
        Property PledgePaymentFrequencyCode As ICode
        Property PledgePaymentFrequencyCodeString As String
        Property PledgePeriod As Decimal
        Property PledgeStartDate As DateTime
        Property PledgeEndDate As DateTime

        ReadOnly Property ProductInfo As CALNENIX.API.ProductInfo.IProduct
        ReadOnly Property CampaignDescription As String
        ReadOnly Property FundDescription As String
        ReadOnly Property AppealDescription As String
        ReadOnly Property OrderMasterAsync As IOrderMasterAsync
        ReadOnly Property Solicitor As CALNENIX.API.CustomerInfo.ICustomer

        ''' <summary>
        ''' OrderNumber and OrderLineNumber are separate from OrderMasterAsyncId and
        ''' OnsiteOrderLineNumber. This gives the line a second identity alongside its staged key.
        ''' </summary>
        Property OrderNumber As String
        Property OrderLineNumber As Decimal
        Property OrderFailedReason As String
        Property ProcessingComments As String
        Property TRSJobId As Long
        Property ProcessedToProductionFlag As Boolean
        Property ProcessedToProductionDate As DateTime
        Property ProcessingStatusCode As ICode
        Property ProcessingStatusCodeString As String
        ''' <summary>
        ''' A CodeList, not an ICode, so it is a whole list of codes rather than one selected value
        ''' like ProcessingStatusCode.
        ''' </summary>
        ReadOnly Property ProcessingStatusList As CodeList

        Property RecurringGiftFlag As Boolean
        Property NextRecurringGiftDate As DateTime
        Property GiftFrequencyCode As ICode
        Property GiftFrequencyCodeString As String
        Property RecurringGiftStatusCode As ICode
        Property RecurringGiftStatusCodeString As String


#End Region

    End Interface

End Namespace
