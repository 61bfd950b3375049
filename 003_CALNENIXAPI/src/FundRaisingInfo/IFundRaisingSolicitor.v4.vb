' Defines the contract for a fundraising solicitor. It covers the solicitor's active period,
' goals, teams, credits and assigned prospects. A large set of read-only counts, pipeline values
' and donation totals describes performance. Plans for a prospect are created either from a
' template id or ad hoc from a plan type string, and both take the prospect and lead volunteer as
' master/sub id pairs. A settable prospect id pair sits beside a read-only ProspectInfo.
' GetProspectInfo takes the ids explicitly.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Namespace FundRaisingInfo

  Public Interface IFundRaisingSolicitor
    Inherits IBusinessObject


    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property SolicitorMasterCustomer As String
    Property SolicitorSubCustomer As Integer
    Property BeginDate As DateTime
    Property EndDate As DateTime
    Property ActiveFlag As Boolean
    Property Comments As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property Goals As IFundRaisingSolicitorGoals
    ReadOnly Property FundRaisingCustomerSolicitorTeams As IFundRaisingCustomerSolicitorTeams
    ReadOnly Property SolicitorSoftCredits As Decimal
    ReadOnly Property SolicitorCustomer As ICustomer
    ReadOnly Property FundRaisingCredits As IFundRaisingCredits
    ReadOnly Property Teams As IFundRaisingCustomerSolicitorTeams
    ''' <summary>
    ''' Prospects, Teams and FundRaisingCustomerSolicitorTeams all share the same collection type.
    ''' </summary>
    ReadOnly Property Prospects As IFundRaisingCustomerSolicitorTeams
    ReadOnly Property NumberOfAssignedProspects As Long
    ReadOnly Property NumberOfActiveSolicitationPlans As Long
    ReadOnly Property NumberOfPlanActivitiesThisMonth As Long
    ReadOnly Property RawPipelineValue As Decimal
    ReadOnly Property WeightedPipelineValue As Decimal
    ReadOnly Property ProspectPlans As IFundRaisingProspectMovesPlans
    ReadOnly Property TotalDonationsLinkedToSolicitor As Decimal
    ReadOnly Property TotalDonationsYTDLinkedToSolicitor As Decimal
    ReadOnly Property SolicitorTotalDonations As Decimal
    ReadOnly Property SolicitorTotalDonationsYTD As Decimal
    ReadOnly Property NumberOfTasks As Integer
    ReadOnly Property ProspectInfo As ICustomer
    Property ProspectMasterID As String
    Property ProspectSubId As Integer
    ''' <summary>
    ''' MovePlans has the same type as ProspectPlans above.
    ''' </summary>
    ReadOnly Property MovePlans As IFundRaisingProspectMovesPlans
    Property FundRaisingCustomer As IFundRaisingCustomer    'single entity dependency
    '''' Reassignment Solicitor to another Solicitor
    ReadOnly Property ReassignedToSolicitor As IFundRaisingSolicitor
    ''' <summary>
    ''' This settable id pair sits beside the read-only ReassignedToSolicitor object above.
    ''' </summary>
    Property ReassignedToSolicitorMasterCustomer As String
    Property ReassignedToSolicitorSubCustomer As Integer
    ' 712 !Business Planning
    ReadOnly Property TotalInkindDonationsLinkedToSolicitor As Decimal
    ReadOnly Property TotalMemoDonationsLinkedToSolicitor As Decimal
    ReadOnly Property TotalAssetDonationsLinkedToSolicitor As Decimal
    ReadOnly Property TotalStockDonationsLinkedToSolicitor As Decimal
    ReadOnly Property TotalPlannedGivingDonationsLinkedToSolicitor As Decimal
    ''' <summary>
    ''' Filters the solicitor's tasks by status string and projected completion date.
    ''' </summary>
    Function TasksForSolicitor(TaskStatus As String, ProjectedCompletionDate As Date) As IFundRaisingProspectMovesPlanTasks

    'Creates the Moves Plan based on Template for the Prospect
    Function CreateMovesPlanForProspect(PlanTemplateId As Long,
     ProspectMasteId As String,
     ProspectSubId As Integer,
     LeadVolunteerMasterId As String,
     LeadVolunteerSubId As Integer, PriorityRatingCode As String) As Boolean
    ''' <summary>
    ''' Takes the same arguments as CreateMovesPlanForProspect, except that a plan type string
    ''' replaces the template id.
    ''' </summary>
    Function CreateAdHocPlanForProspect(MovesPlanType As String,
     ProspectMasterId As String,
     ProspectSubId As Integer,
     LeadVolunteerMasterId As String,
     LeadVolunteerSubId As Integer, PriorityRatingCode As String) As Boolean


    Sub CreateSolicitorCustomerTeamRecord()
    ''' <summary>
    ''' BeginDate is part of the match, so the same prospect with a different begin date is checked
    ''' separately.
    ''' </summary>
    Function ProspectExists(MasterCustomerId As String, SubCustomerId As Integer, BeginDate As Date) As Boolean
    ''' <summary>
    ''' The counts and pipeline values above are ReadOnly, and this Sub takes no arguments and
    ''' returns nothing.
    ''' </summary>
    Sub ResetSolicitorMetrics()
    Function GetProspectInfo(ProspectMasterId As String, ProspectSubId As Integer) As ICustomer

  End Interface

End Namespace
