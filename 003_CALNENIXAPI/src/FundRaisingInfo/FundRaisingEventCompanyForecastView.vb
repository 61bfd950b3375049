' Declares a forecast row for one company, keyed by master and sub-customer ids, within an event
' detail and event master, plus a list contract filled by event detail id and that company key.
' Most figures come as read-only pairs, one Actual and one For, covering registrant count and
' average, corporate other, matching gift, sponsorship, sneaker sales, walker money, wrap-around
' and total revenue. Only the label, the customer and event ids, the rollup flag, the manual flag
' and the credit amount have setters.
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventCompanyForecastView
        Inherits IBusinessObject
        Property LabelName As String
        ReadOnly Property FundRaisingEventForecastingId As Long
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        ReadOnly Property FundRaisingEventTeamId As Long
        Property FundRaisingEventDetailId As Long
        Property FundRaisingEventMasterId As Long
        ReadOnly Property ActualRegistrantAvgAmount As Decimal
        ''' <summary>
        ''' Registrant counts are Long while every money figure on this interface is Decimal.
        ''' </summary>
        ReadOnly Property ActualNumberOfRegistrants As Long
        ReadOnly Property ActualCorporateOtherAmount As Decimal
        ReadOnly Property ActualMatchingGiftAmount As Decimal
        ReadOnly Property ActualSponsorshipAmount As Decimal
        ReadOnly Property ActualSneakerSalesAmount As Decimal
        ReadOnly Property ActualTotalRevenueAmount As Decimal
        ReadOnly Property ActualWalkerMoney As Decimal
        ReadOnly Property ActualWrapAroundAmount As Decimal
        ReadOnly Property ForRegistrantAvgAmount As Decimal
        ReadOnly Property ForNumberOfRegistrants As Long
        ReadOnly Property ForCorporateOtherAmount As Decimal
        ReadOnly Property ForMatchingGiftAmount As Decimal
        ReadOnly Property ForSponsorshipAmount As Decimal
        ReadOnly Property ForSneakerSalesAmount As Decimal
        ReadOnly Property ForTotalRevenueAmount As Decimal
        ReadOnly Property ForWalkerMoney As Decimal
        ReadOnly Property ForWrapAroundAmount As Decimal
        ''' <summary>
        ''' The two national revenue amounts have no Actual or For counterpart.
        ''' </summary>
        ReadOnly Property NationalSneakerRevAmount As Decimal

        ReadOnly Property NationalSponsorRevAmount As Decimal

        Property CompanyForecastTeamRollupFlag As Boolean
        ''' <summary>
        ''' Unlike most ICode and string pairs declared here, the forecast type code is read-only in
        ''' both forms.
        ''' </summary>
        ReadOnly Property EventForecastTypeCode As ICode
        ReadOnly Property EventForecastTypeCodeString As String

        ReadOnly Property Comments As String


        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long


        ReadOnly Property FundRaisingEventCompany As ICustomer
        Property ManualFlag As Boolean
        Property CreditAmount As Decimal

        ''' <summary>
        ''' Returns a read-only walker transaction view list.
        ''' </summary>
        ReadOnly Property CompanyTransactions As IFundRaisingWalkerTransactionsViewList

    End Interface

    Public Interface IFundRaisingEventCompanyForecastViewList
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventCompanyForecastView
        Function CreateNew() As IFundRaisingEventCompanyForecastView
        Function AddNew() As IFundRaisingEventCompanyForecastView
        Function Add(Item As IFundRaisingEventCompanyForecastView) As Integer
        Sub Remove(Item As IFundRaisingEventCompanyForecastView)

        ''' <summary>
        ''' Fill takes one event detail id and one company key pair.
        ''' </summary>
        Sub Fill(FundRaisingEventDetailId As Long, MasterCustomerId As String, SubCustomerId As Integer)

    End Interface
End Namespace
