' Defines the contract for a prospect's moves plan. A moves plan ties a prospect to an optional
' template, a primary contact, a lead volunteer and a solicitor. Each party is stored as a
' master/sub customer id pair and read back as a ReadOnly customer object. Stage, status, priority
' and plan type come both as ICode and as String properties. The tasks, templates, comments,
' stages, solicitor teams and capability scores collections are all read-only, so callers work
' through those objects rather than replace them.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace FundRaisingInfo

  Public Interface IFundRaisingProspectMovesPlan
    Inherits IBusinessObject


    Property FundRaisingProspectMovesPlanId As Long
    Property MasterCustomerId As String
    Property SubCustomerId As Integer
    Property FundRaisingMovesPlanTemplateId As Long

    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property PrimaryContactMasterCustomerId As String
    Property PrimaryContactSubCustomerId As Integer
    Property PrimarySearchGroup As String
    Property LeadVolunteerMasterCustomerId As String
    Property LeadVolunteerSubCustomerId As Integer
    ''' <summary>
    ''' Fund and Campaign are plain strings here, whereas IFundRaisingProposal types them as ICode.
    ''' </summary>
    Property Fund As String
    Property Campaign As String
    Property MovesPlanStageCode As ICode
    Property MovesPlanStageCodeString As String
    Property MovesPlanStatusCode As ICode
    Property MovesPlanStatusCodeString As String
    Property ListCode As String
    Property PriorityRatingCode As ICode
    Property PriorityRatingCodeString As String
    Property ProspectSource As String
    Property GiftGoalAmount As Decimal
    Property CompletedFlag As Boolean
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ConcurrencyId As Long
    Property SolicitorMastCustId As String
    Property SolicitorSubCustId As Integer
    ''' <summary>
    ''' ProspectCustomer returns an ICustomers collection, while every other customer link on this
    ''' interface returns a single ICustomer.
    ''' </summary>
    ReadOnly Property ProspectCustomer As ICustomers
    ReadOnly Property SolicitorCustomer As ICustomer      'single entity dependency
    ReadOnly Property PrimaryContactCustomer As ICustomer
    ReadOnly Property FundRaisingCustomer As IFundRaisingCustomer
    ReadOnly Property CustomerInfo As ICustomer
    ReadOnly Property Tasks As IFundRaisingProspectMovesPlanTasks
    ReadOnly Property Templates As IFundRaisingMovesPlanTemplates
    ReadOnly Property Comments As IFundRaisingProspectMovesPlanComments
    Property ValidatePlan As Boolean
    ReadOnly Property FundraisingGiftOrderLineNumber As String
    Property MovesPlanType As ICode
    Property MovesPlanTypeString As String
    ReadOnly Property SolicitorTeams As IFundRaisingCustomerSolicitorTeams
    ReadOnly Property CapabilityScores As IFundRaisingCapabilityScores
    ReadOnly Property PlanTypeInfo As IFundRaisingMovesPlanType
    ReadOnly Property MovesStages As IFundRaisingProspectMovesPlanStages
    Property MovesPlanStatusDate As DateTime
    Property ProjectedPlanCompletionDate As DateTime
    Property GiftAmount As Decimal
    Property GiftDate As Date
    ReadOnly Property LeadVolunteerCustomer As ICustomer

    Property ReciprocalIDs As String
    ReadOnly Property LastFirstName As String

    ''' <summary>
    ''' Builds tasks from a template id and returns a Boolean. The second overload adds a
    ''' ValidateTemplate flag that the first does not take.
    ''' </summary>
    Function CreateMovesPlanTaskForProspect(PlanTemplateId As Long) As Boolean
    Function CreateMovesPlanTaskForProspect(PlanTemplateId As Long, ValidateTemplate As Boolean) As Boolean
    ''' <summary>
    ''' Takes no arguments, so the check relies only on fields already set on this plan.
    ''' </summary>
    Function IsPlanAlreadyAssigned() As Boolean


  End Interface

End Namespace
