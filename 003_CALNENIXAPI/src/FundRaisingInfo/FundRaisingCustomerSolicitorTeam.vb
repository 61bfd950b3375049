' Declares the contract for a record that ties a fundraising prospect, keyed by a master customer
' id and sub-customer number, to a solicitor customer and a team within an organization and
' organization unit, plus a collection contract for such records. Settable keys, dates and coded
' fields sit beside read-only audit fields and read-only navigation properties that return the
' related customers, team, solicitor goals, appeal, campaign and fund. Three members deal with a
' prospect held by another solicitor: a DataSet query, a Boolean check and a validation Sub.
Imports System.Data
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo

Namespace FundRaisingInfo

    Public Interface IFundRaisingCustomerSolicitorTeam
        Inherits IBusinessObject

        Property FundRaisingCustomerSolicitorTeamId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        ''' <summary>
        ''' The solicitor uses the same two-part key as the prospect, a string master id with an
        ''' Integer sub id.
        ''' </summary>
        Property SolicitorMasterCustomer As String
        Property SolicitorSubCustomer As Integer
        Property Team As String
        Property TeamClassCode As ICode
        Property TeamClassCodeString As String
        Property BeginDate As Date
        Property EndDate As Date
        Property ActiveFlag As Boolean
        Property Comments As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        ReadOnly Property ProspectTotalGiving As Decimal

        ReadOnly Property FundRaisingCustomer As ICustomer
        ReadOnly Property SolicitorCustomer As ICustomer
        ReadOnly Property TeamInfo As IFundRaisingTeam
        ReadOnly Property SolicitorGoals As IFundRaisingSolicitorGoals
        ReadOnly Property SolicitorLastFirstName As String
        ReadOnly Property ProspectLastFirstName As String

        Property Appeal As String
        ReadOnly Property AppealInfo As IFundRaisingAppeal

        Property Campaign As String
        ReadOnly Property CampaignInfo As IFundRaisingCampaign

        Property Fund As String
        ReadOnly Property FundInfo As IFundRaisingFund

        ''' <summary>
        ''' A second solicitor key pair, separate from SolicitorMasterCustomer and
        ''' SolicitorSubCustomer, so one record can carry two solicitor keys at once.
        ''' </summary>
        Property ReassignedSolicitorMasterCustomer As String
        Property ReassignedSolicitorSubCustomer As Integer
        Function GetProspectAssignedToOtherSolicitor() As DataSet
        Sub ValidateProspectAssignedToOtherSolicitorIssue()
        Function IsProspectAssignedToOtherSolicitor() As Boolean
    End Interface

    Public Interface IFundRaisingCustomerSolicitorTeams
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingCustomerSolicitorTeam
        Function CreateNew() As IFundRaisingCustomerSolicitorTeam
        Function AddNew() As IFundRaisingCustomerSolicitorTeam
        Function Add(Item As IFundRaisingCustomerSolicitorTeam) As Integer
        Sub Remove(Item As IFundRaisingCustomerSolicitorTeam)
        Sub Fill(FundRaisingCustomerSolicitorTeamId As Long)
    End Interface
End Namespace
