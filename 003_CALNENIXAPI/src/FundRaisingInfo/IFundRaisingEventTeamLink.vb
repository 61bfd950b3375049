Namespace FundRaisingInfo
''' <summary>
''' A link joins one event detail to one team, so FundRaisingEventDetailId and
''' FundRaisingEventTeamId together identify it; the collection's Fill takes the same pair. TeamName
''' and TeamGoalAmount here belong to the link, apart from the team's own TeamName.
''' </summary>
Public Interface IFundRaisingEventTeamLink
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Gets the fund raising Event detail ID.
    ''' </summary>
    Property FundRaisingEventDetailId As Long


    ''' <summary>
    ''' Gets the fund raising Event team ID.
    ''' </summary>
    Property FundRaisingEventTeamId As Long


    ''' <summary>
    ''' Gets or sets the team name
    ''' </summary>
    Property TeamName As String   

    ''' <summary>
    ''' Gets or sets the team goal amount.
    ''' </summary>
    Property TeamGoalAmount As Decimal

    ''' <summary>
    ''' Gets or sets the team message.
    ''' </summary>
    Property TeamMessage As String


    ''' <summary>
    ''' Gets or sets the Event name..
    ''' </summary>
    ReadOnly Property EventName As String

    ''' <summary>
    ''' Gets or sets the credit amount
    ''' </summary>
    Property CreditAmount As Decimal

    ''' <summary>
    ''' Gets or sets the user ID (or similar) that represents who added this record.
    ''' </summary>
    ReadOnly Property AddedBy As String


    ''' <summary>
    ''' Gets or sets the timestamp for when this record was added.
    ''' </summary>
    ReadOnly Property AddedOn As DateTime

    ''' <summary>
    ''' Gets or sets the user ID (or similar) that represents who most recently changed this
    ''' record.
    ''' </summary>
    ReadOnly Property ChangedBy As String

    ''' <summary>
    ''' Gets or sets the timestamp for when this record was most recently changed.
    ''' </summary>
    ReadOnly Property ChangedOn As DateTime

    ''' <summary>
    ''' Gets or sets the value used to determine if the object on the client is out-of-date with
    ''' persisted data.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long

    ''' <summary>
    ''' Gets the detail of fund raising Event team.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property EventTeamInfo As IFundRaisingEventTeam

    ''' <summary>
    ''' Gets the fund raising Event detail.
    ''' </summary>
    '''  <remarks>Read-only.</remarks>
    ReadOnly Property EventDetailInfo As IFundRaisingEventDetail

    ''' <summary>
    ''' Gets the Active Flag.
    ''' </summary>
    ReadOnly Property ActiveFlag As Boolean
    ''' <summary>
    ''' Forecasts and registrant lists are read-only collections, so items are added through the
    ''' collections rather than by replacing them.
    ''' </summary>
    ReadOnly Property EventTeamForecast As IFundRaisingEventForecasts
    ReadOnly Property TeamWalkRegistrants As IFundRaisingEventRegistrants
    ''' <summary>
    ''' The actuals and forecast figures are typed as String, not Decimal, so they must be parsed
    ''' before any arithmetic.
    ''' </summary>
    ReadOnly Property CurrentActuals As String
    ReadOnly Property PreviousActuals As String
    ReadOnly Property CurrentForecast As String
    ''' <summary>
    ''' Captain, walker and lead counts are read-only Long values.
    ''' </summary>
    ReadOnly Property NumberOfCaptains As Long
    ReadOnly Property NumberOfWalkers As Long
    ReadOnly Property NumberOfTeamLeads As Long
    ReadOnly Property EventTeamCaptains As IFundRaisingEventRegistrants
    ReadOnly Property EventTeamLeads As IFundRaisingEventRegistrants
    ''' <summary>
    ''' Link status is set here, apart from the team's own TeamStatusCode.
    ''' </summary>
    Property LinkedTeamStatusCode As CALNENIX.API.Core.ICode
    Property LinkedTeamStatusCodeString As String
    ReadOnly Property TeamLinkHistory() As IFundRaisingEventTeamLinkHistoryViewList
    ''' <summary>
    ''' IsTeamForecastByCompany is read-only and has no setter through this contract.
    ''' </summary>
    ReadOnly Property IsTeamForecastByCompany As Boolean
    Property TeamCommitmentFlag As Boolean
	''' <summary>
	''' TransferFlag travels with the target event detail ID and team ID that follow it.
	''' </summary>
	Property TransferFlag As Boolean
	Property TransferToEventDetailId As Long
	Property TransfertoEventTeamId As Long
	''' <summary>
	''' The constituent is named by a master and sub customer ID pair.
	''' </summary>
	Property ConstituentMasterCustomerId As String
	Property ConstituentSubCustomerId As Integer
	Property LinkedConstituentName As String
	''' <summary>
	''' Unlike the team's LinkedConstituentInfo, this returns an ICustomers collection rather than a
	''' single ICustomer.
	''' </summary>
	ReadOnly Property LinkedConstituentInfo As CustomerInfo.ICustomers
	ReadOnly Property LinkedConstituentForecasts As IFundRaisingEventForecasts
    ReadOnly Property TransactionDetail As IFundRaisingWalkerTransactionsView
	''' <summary>
	''' Recording an On-Walk receipt for the walker for this team's active event
	''' </summary>
	Function CreateReceipt(strDonorMasterCustomerId As String, lngDonorSubCustomerid As Long, StrRevenueType As String, strReceiptTypeCode As String, strPaymentType As String, strDonorParty As String, intNumberofChecks As Integer, dblTransactionAmount As Decimal, bolNationalRevenue As Boolean, bolDepositatNational As Boolean, strCCReference As String, strCCName As String, dtCCExpirationDate As DateTime, strCvv2Number As String, StrCCIssuerNumber As Integer, StrCCStartDate As DateTime, strReceiptNote As String, strOrderNote As String, dblPledgeAmount As Decimal, boolCreatePaymentSchedule As Boolean, boolNoDonorInfo As Boolean) As Boolean
	''' <summary>
	''' Creating the company forecast based on the values entered in the walk-team edit page  
	''' </summary>
    Function CreateCompanyForecastingRecord() As Boolean
#End Region
End Interface
End Namespace
