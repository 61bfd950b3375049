' Declares a customer's matching gift plan: a begin and end date, per-gift match amount and
' percentage, a plan limit, the fund, appeal and campaign, optional tribute details, running
' totals, and computed amounts. The entity fields can be set, except for PlanLimitReachedDate, the
' audit stamps and ConcurrencyId. Lookup objects and computed figures are read-only. These records
' are held and loaded by ICustomerFundRaisingMatchingGiftPlans, keyed by the Long plan id.
Namespace CustomerInfo

    Public Interface ICustomerFundRaisingMatchingGiftPlan
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Entity Properties "

        Property CustomerFundRaisingMatchingGiftPlanId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property BeginDate As Date
        Property EndDate As Date
        Property MatchingGiftPlanTypeCode As CALNENIX.API.Core.ICode
        Property MatchingGiftPlanTypeCodeString As String
        Property PerGiftMatchUpToAmount As Decimal
        Property PerGiftMatchingPct As Decimal
        Property PlanLimitAmount As Decimal
        ''' <summary>
        ''' Fund, Appeal and Campaign are settable String values. The read-only FundInfo,
        ''' CampaignInfo and AppealInfo members below return the corresponding fund raising objects.
        ''' </summary>
        Property Fund As String
        Property Appeal As String
        Property Campaign As String
        Property AcknowledgementName As String
        Property TributeTypeCode As CALNENIX.API.Core.ICode
        Property TributeTypeCodeString As String
        Property InTributeToDescription As String
        Property InTributeToMasterCustomer As String
        Property InTributeToSubCustomer As Integer
        Property Comments As String
        ''' <summary>
        ''' The running totals can be set, while PlanLimitReachedDate just below is read-only, so
        ''' callers can update the totals but not that date through this interface.
        ''' </summary>
        Property TotalMatchedDonationsQuantity As Long
        Property TotalGiftMatchedAmount As Decimal
        Property TotalDonationAmount As Decimal
        Property FND720LastUpdateDate As Date
        ReadOnly Property PlanLimitReachedDate As Date
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

        ReadOnly Property PerGiftLimitDescription As String
        ReadOnly Property FundInfo As CALNENIX.API.FundRaisingInfo.IFundRaisingFund
        ReadOnly Property CampaignInfo As CALNENIX.API.FundRaisingInfo.IFundRaisingCampaign
        ReadOnly Property AppealInfo As CALNENIX.API.FundRaisingInfo.IFundRaisingAppeal
		ReadOnly Property CustomerFundRaisingMatchingGiftPlanCustomerInfo As ICustomer
        ReadOnly Property InTributeToCustomerInfo As ICustomer

        ''' <summary>
        ''' Computed amounts, all Decimal. DonorsMatched is also typed Decimal rather than an
        ''' integer count.
        ''' </summary>
        ReadOnly Property Available As Decimal
        ReadOnly Property MatchingGiftPledges As Decimal
        ReadOnly Property MatchingGiftPayments As Decimal
        ReadOnly Property DonationsMatched As Decimal
        ReadOnly Property DonorsMatched As Decimal
		''' <summary>
		''' This is the only settable member in this computed block. The amounts from Available
		''' through DonorsMatched, and PlanDescriptionMessage, are read-only.
		''' </summary>
		Property MaximumEmployeeMatchedGiftAmount As Decimal
		ReadOnly Property PlanDescriptionMessage As String

#End Region

    End Interface


End Namespace
