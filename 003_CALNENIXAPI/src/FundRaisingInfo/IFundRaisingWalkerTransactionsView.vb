' Defines a mostly read-only view of a fundraising walker transaction, together with its list.
' Each view ties a registrant to one order line through RegistrantId, OrderNumber and
' OrderLineNumber, the same three keys that the list's Fill takes. It reports pledged, received
' and remaining amounts. It also leads to the event detail, the event teams, the individual
' walkers and the order detail behind the line. The list adds two Boolean operations,
' CreateFndCredit and DistributeEqualAmountToTeams, neither of which takes an argument.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.GeneralLedgerInfo
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.FundRaisingInfo
Imports CALNENIX.API.SolicitorInfo
Imports CALNENIX.API.GivingSocietyInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.GiftMembershipInfo
Imports CALNENIX.API.CreditCardInfo
Imports CALNENIX.API.SolicitationCodeInfo



Namespace FundRaisingInfo

    Public Interface IFundRaisingWalkerTransactionsView
        Inherits IBusinessObject

        ReadOnly Property RegistrantId() As Long
        ReadOnly Property OrderDate() As DateTime
        ReadOnly Property OrderNumber() As String
        ReadOnly Property OrderLineNumber() As Integer
        ReadOnly Property AmountPledged() As Decimal
        ''' <summary>
        ''' The coded fields RecordType, TransactionType and RevenueType are settable as both ICode
        ''' and String. The order and amount fields, by contrast, are read-only.
        ''' </summary>
        Property RecordType() As ICode
        Property RecordTypeString() As String
        ReadOnly Property AmountReceived() As Decimal
        ReadOnly Property DonerName() As String
        Property OrderMethodCode() As String
        ReadOnly Property FundRaisingEventDetailId() As Long
        ReadOnly Property CompanyMasterId() As String
        ReadOnly Property CompanySubId() As Int32
        ''' <summary>
        ''' RemainingAmount is settable while AmountPledged and AmountReceived are read-only, so
        ''' this interface does not bind it to those two amounts.
        ''' </summary>
        Property RemainingAmount() As Decimal
        ReadOnly Property EventTeams() As IFundRaisingEventTeamLinks
        ReadOnly Property EventIndividualWalkers() As IFundRaisingEventRegistrantsViewList
        Property TransactionType() As ICode
        Property TransactionTypeString() As String
        Property RevenueType() As ICode
        Property RevenueTypeString() As String
        ReadOnly Property EventDetail() As IFundRaisingEventDetail
        Property Comments() As String
        ''' <summary>
        ''' The return type is written with the full CALNENIX.API.OrderInfo name, even though that
        ''' namespace is also imported above.
        ''' </summary>
        ReadOnly Property WalkerOrderDetail() As CALNENIX.API.OrderInfo.IOrderDetail

    End Interface

    Public Interface IFundRaisingWalkerTransactionsViewList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingWalkerTransactionsView

        Function CreateNew() As IFundRaisingWalkerTransactionsView

        Function AddNew() As IFundRaisingWalkerTransactionsView

        Function Add(ByVal Item As IFundRaisingWalkerTransactionsView) As Integer

        Sub Remove(ByVal Item As IFundRaisingWalkerTransactionsView)
        Sub Fill(ByVal RegistrantId As Long, ByVal OrderNumber As String, ByVal OrderLineNumber As Integer)

        ''' <summary>
        ''' Neither this method nor DistributeEqualAmountToTeams takes a parameter, so both work
        ''' from state the list already holds. Each reports its result as a Boolean.
        ''' </summary>
        Function CreateFndCredit() As Boolean

        Function DistributeEqualAmountToTeams() As Boolean
    End Interface
End Namespace
