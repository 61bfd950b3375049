' Declares a fund-raising forecast record and its collection. Each record holds matching Actual
' and Forecast members: registrant count, corporate/other, matching gift, sponsorship, sneaker
' sales, wrap-around, walker money and total revenue, with both registrant averages ReadOnly. A
' forecast points at an event detail, a team, a customer and a master, and reaches earlier events
' through ImportedWalkEventDetailId, WalkImportedFromEvent and FundRaisingPreviousEventDetail.
' Three methods act on the record as a whole.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace FundRaisingInfo
Public Interface IFundRaisingEventForecast
    Inherits IBusinessObject

    ''' <summary>
    ''' The key is FundRaisingEventForecastingId, spelled with "Forecasting", and the collection's
    ''' Fill takes this same id.
    ''' </summary>
    Property FundRaisingEventForecastingId() As Long
    Property FundRaisingEventDetailId() As Long
    Property FundRaisingEventTeamId() As Long
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    ''' <summary>
    ''' Both registrant averages are ReadOnly while counts and amounts are settable, so an average
    ''' cannot be assigned through this contract.
    ''' </summary>
    ReadOnly Property ActualRegistrantAverageAmount() As Decimal
    Property ActualNoOfRegistrant() As Integer
    Property ActualCorporateOtherAmount() As Decimal
    Property ActualMatchingGiftAmount() As Decimal
    Property ActualSponsorshipAmount() As Decimal
    Property ActualSneakerSalesAmount() As Decimal
    Property ActualTotalRevenueAmount() As Decimal
    ReadOnly Property ForecastRegistrantAverageAmount() As Decimal
    Property ForecastNoOfRegistrant() As Integer
    Property ForecastCorporateOtherAmount() As Decimal
    Property ForecastMatchingGiftAmount() As Decimal
    Property ForecastSponsorshipAmount() As Decimal
    Property ForecastSneakerSalesAmount() As Decimal
    Property ForecastTotalRevenueAmount() As Decimal
    Property Comments() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    Property ActualWalkerMoney() As Decimal
    Property ForecastWalkerMoney() As Decimal
    ''' <summary>
    ''' National sneaker and sponsor revenue amounts have no Actual/Forecast split.
    ''' </summary>
    Property NationalSneakerRevenueAmount() As Decimal
    Property NationalSponsorRevenueAmount() As Decimal
    ReadOnly Property ForecastCompanyCustomerInfo() As ICustomer
    Property LinkedCustomerLabelName As String
    Property ForecastTypeCode() As ICode
    Property ForecastTypeCodeString() As String
    ReadOnly Property WalkImportedFromEvent() As IFundRaisingEventForecast
    ReadOnly Property FundRaisingPreviousEventDetail() As IFundRaisingEventDetail
    ''' <summary>
    ''' Six ReadOnly caption Strings, one for each combination of previous or current, walk or year,
    ''' and actuals or forecast.
    ''' </summary>
    ReadOnly Property PreviousWalkActualsCaption() As String
    ReadOnly Property CurrentWalkActualsCaption() As String
    ReadOnly Property CurrentWalkForecastCaption() As String
    ReadOnly Property PreviousYearActualsCaption() As String
    ReadOnly Property CurrentYearActualsCaption() As String
    ReadOnly Property CurrentYearForecastCaption() As String
    Property ActualWrapAroundAmount() As Decimal
    Property ForecastWrapAroundAmount() As Decimal
    ReadOnly Property FundEventCompanyTeams() As IFundRaisingEventTeamLinks
    ReadOnly Property FundEventTeamLink() As IFundRaisingEventTeamLink
    ''' <summary>
    ''' Company team counts are ReadOnly Longs.
    ''' </summary>
    ReadOnly Property CompanyTeamCaptainCount() As Long
    ReadOnly Property CompanyTeamWalkerCount() As Long
    ReadOnly Property CompanyTeamLeadCount() As Long
    ReadOnly Property FundEventDetail As IFundRaisingEventDetail
    ReadOnly Property EventTeamLinkView As IFundRaisingEventTeamLinkView
    ReadOnly Property EventCompanyTeamLinkView As IFundRaisingEventTeamLinkViewList
    ''' <summary>
    ''' ManualFlag and LastActualCalcDate are both settable, so callers can write them directly.
    ''' </summary>
    Property ManualFlag() As Boolean
    Property LastActualCalcDate() As DateTime
    Property CompanyForecastTeamRollupFlag() As Boolean  'a flag indicates whether to do team rollup for company forecast
    Property FundRaisingEventMasterId() As Long
    ReadOnly Property FundRaisingFunctionInfo() As IFundRaisingEventMasters
    Property NumofInternalKickoffs() As Long
    Property TeamGoal() As Decimal
    ''' <summary>
    ''' NumofWalkerGoals is Decimal, while the neighbouring attendance and kickoff counts are Long.
    ''' </summary>
    Property NumofWalkerGoals() As Decimal
    Property CorporateRecruitmentEventAttendance() As Long
    Property FamilyTeamEventAttendance() As Long
    Property TeamCaptKickoffAttendance() As Long
    Property AwardsCeremonyAttendance() As Long
    Property ImportedWalkEventDetailId() As Long
    ReadOnly Property Registrants() As IFundRaisingEventRegistrants
    ''' <summary>
    ''' SetForecastToCurrentActuals and GetForecastByCompanyFlag return Booleans;
    ''' DistributeForecastAmongTeams returns nothing.
    ''' </summary>
    Function SetForecastToCurrentActuals() As Boolean
    Sub DistributeForecastAmongTeams()
    Function GetForecastByCompanyFlag() As Boolean
End Interface
''' <summary>
''' Collection of forecasts; event details expose it through EventForecasts and
''' EventCompanyForecasts.
''' </summary>
Public Interface IFundRaisingEventForecasts
    Inherits IBusinessObjectCollection

    Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventForecast
    Function CreateNew() As IFundRaisingEventForecast
    Function AddNew() As IFundRaisingEventForecast
    Overloads Function Add(ByVal Item As IFundRaisingEventForecast) As Integer
    Overloads Sub Remove(ByVal Item As IFundRaisingEventForecast)
    Overloads Sub Fill(ByVal FundRaisingEventForecastingId As Long)

End Interface


End Namespace
