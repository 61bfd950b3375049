' Read model for one team's link to an event, and collections of it come from
' IFundRaisingEventTeamLinkViewList. It pairs read-only identity, chapter and linked-company
' fields with settable organization, type, status, transfer and forecast values.
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingEventTeamLinkView
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Same names and order as the two parameters of IFundRaisingEventTeamLinkViewList.Fill.
    ''' </summary>
    ReadOnly Property EventId As Long
    ReadOnly Property TeamId As Long

    ReadOnly Property GoalAmount As Decimal

    ReadOnly Property TeamMessage As String
    ReadOnly Property TeamName As String

    Property OrganizationId As String

    Property OrganizationUnitId As String

    Property TeamTypeCode As CALNENIX.API.Core.ICode

    Property TeamTypeCodeString As String

    ''' <summary>
    ''' These are typed Integer, unlike the Long EventId and TeamId above, so a transfer target ID
    ''' must fit in 32 bits.
    ''' </summary>
    Property TransferToDetailId As Integer

    Property TransferToTeamId As Integer

    ReadOnly Property ImportStatus As String

    ReadOnly Property ChapterId As String

    ReadOnly Property ChapterSubId As Integer

    ReadOnly Property LinkedCompanyId As String

    ReadOnly Property LinkedCompanySubId As Integer

    ReadOnly Property EventTeamForecast() As IFundRaisingEventForecasts
    ReadOnly Property EventTeamCaptains As IFundRaisingEventRegistrants

#Region "Forecasts"
    ''' <summary>
    ''' Flat, settable forecast figures kept beside the read-only EventTeamForecast and
    ''' EventCompanyForecast collections.
    ''' </summary>
    Property ForecastCorporateOtherAmount As Decimal
    Property ForecastMatchingGiftAmount As Decimal
    Property ForecastNoOfRegistrant As Long
    Property ForecastRegistrantAmount As Decimal
    Property ForecastRegistrantAverageAmount As Decimal
    Property ForecastSneakerSalesAmount As Decimal
    Property ForecastSponsorshipAmount As Decimal
    Property ForecastTotalRevenueAmount As Decimal
    Property ForecastWalkerMoney As Decimal
#End Region

    Property TeamStatusCode As CALNENIX.API.Core.ICode
    Property TeamStatusCodeString As String
    ReadOnly Property EventCompanyForecast As IFundRaisingEventForecasts
    ReadOnly Property LinkedCompanyInfo As CustomerInfo.ICustomer
    Property LinkedCompanyName As String

#End Region
    ''' <summary>
    ''' Takes the source and target event detail IDs, with the selected team IDs passed together as
    ''' one String; the Boolean result reports the outcome.
    ''' </summary>
    Function AddSelectedTeamtoWalk(ByVal CopyFromEventDetailID As Long, ByVal CopytoEventDetailID As Long, ByVal TeamIds As String) As Boolean

End Interface
End Namespace
