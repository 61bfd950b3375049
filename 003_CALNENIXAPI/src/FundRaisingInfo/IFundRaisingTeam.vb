' Defines a fundraising team record and the collection that holds such records. A team carries
' OrganizationId, OrganizationUnitId and Team, the same three values that IFundRaisingTeams.Fill
' takes. It exposes its credits and two solicitor lists of the same type. Solicitors are added
' through AddSolicitor and removed by UniqueId through RemoveSolicitor, and
' RefreshCurrentSolicitorsList reloads the current list.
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

    Public Interface IFundRaisingTeam
        Inherits IBusinessObject


        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        Property Team() As String

        Property Description() As String

        ''' <summary>
        ''' ActiveFlag is read-only while BeginDate and EndDate are settable, so callers cannot
        ''' change the flag directly through this interface.
        ''' </summary>
        ReadOnly Property ActiveFlag() As Boolean

        Property TeamClassCode() As ICode

        Property TeamClassCodeString() As String

        Property BeginDate() As DateTime

        Property EndDate() As DateTime

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property FundRasingCredits() As IFundRaisingCredits
        ReadOnly Property Solicitors() As IFundRaisingCustomerSolicitorTeams
        ReadOnly Property CurrentSolicitors() As IFundRaisingCustomerSolicitorTeams

        Sub RefreshCurrentSolicitorsList()

        Function AddSolicitor() As IFundRaisingCustomerSolicitorTeam
        ''' <summary>
        ''' Reports its outcome as a Boolean. It takes an Integer UniqueId rather than the
        ''' IFundRaisingCustomerSolicitorTeam object that AddSolicitor returns.
        ''' </summary>
        Function RemoveSolicitor(ByVal UniqueId As Integer) As Boolean
    End Interface


    Public Interface IFundRaisingTeams
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingTeam


        Function CreateNew() As IFundRaisingTeam

        Function AddNew() As IFundRaisingTeam

        Function Add(ByVal Item As IFundRaisingTeam) As Integer

        Sub Remove(ByVal Item As IFundRaisingTeam)


        ''' <summary>
        ''' The three String keys here match the identifying properties declared on
        ''' IFundRaisingTeam.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Team As String)


    End Interface


End Namespace
