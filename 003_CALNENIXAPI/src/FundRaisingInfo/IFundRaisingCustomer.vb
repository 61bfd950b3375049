' Contract for the fundraising side of a customer, keyed by master and sub customer ids plus
' organization and unit. It carries donor profile fields: income, giving estimate, donor class and
' status, spouse and children, matching-gift percent and limits, and external wealth. Read-only
' links reach the base ICustomer and child collections such as credits, recognitions, goals,
' solicitor teams, capability scores, funding interests and disinterests, moves plans, planned
' givings and proposals. Moves plans are created either from a template or ad hoc, each returning
' a Boolean, and three Get* functions return DataSets.
Option Strict Off
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace FundRaisingInfo
Public Interface IFundRaisingCustomer
  Inherits CALNENIX.API.Core.IBusinessObject

  Property MasterCustomerId() As String
  Property SubCustomerId() As Integer
  Property IncomeRangeCode() As ICode
  Property IncomeRangeCodeString() As String
  Property IncomeUpdateDate() As Date
  Property IncomeSourceCode() As ICode
  Property IncomeSourceCodeString() As String
  Property YearlyGivingEstimate() As Decimal
  Property AcknowledgementName() As String
  Property AccountManager() As String
  Property DonorClassCode() As ICode
  Property DonorClassCodeString() As String
  Property SpouseName() As String
  Property SpouseBirthday() As Date
  Property ChildrenNames() As String
  Property Comments() As String
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Long
  Property FoundationFlag() As Boolean
  ''' <summary>
  ''' FundRaisingMatchingFlag is getter-only while the matching percent and both matching limits
  ''' below are settable, so callers cannot assign the flag directly.
  ''' </summary>
  ReadOnly Property FundRaisingMatchingFlag() As Boolean
  Property FundRaisingMatchingPercent() As Decimal
  Property FundRaisingMatchingLimit() As Decimal
  Property FundRaisingYearlyMatchingLimit() As Decimal

  '****************************************************************************************
	'Children
	'****************************************************************************************
	ReadOnly Property CustomerInfo() As ICustomer
    Property DonorGivingStatusCode() As ICode
    Property DonorGivingStatusCodeString() As String
    Property AnonymousFlag() As Boolean
    Property DonorGivingClassCode() As ICode
    Property DonorGivingClassCodeString() As String

    Property OrganizationId() As String
    Property OrganizationUnitId() As String

    ReadOnly Property AppealActivityDetailInfo() As CALNENIX.API.CustomerInfo.ICustomerActivities
    ReadOnly Property FundRaisingProspectsAppealViewList() As IFundRaisingProspectsAppealViewList

    ReadOnly Property CustomerEmployeeViewList() As ICustomerEmployeeSearchByCompanyViewList
    '****************************************************************************************
  'Linkage to children business objects
  'FundRaisingInfo.Business.FundRaisingCredits
  '****************************************************************************************
  ReadOnly Property FundRaisingCreditsInfo() As IFundRaisingCredits

  '****************************************************************************************
  'Linkage to children business objects
  'FundRaisingInfo.Business.FundRaisingCustomerRecognitions
  '****************************************************************************************
  ReadOnly Property FundRaisingCustomerRecognitions() As IFundRaisingCustomerRecognitions

  '****************************************************************************************
  'Linkage to children business objects
  'FundRaisingInfo.Business.FundRaisingCustomerGoals
  '****************************************************************************************
  ReadOnly Property Goals() As IFundRaisingCustomerGoals

  '****************************************************************************************
  'Linkage to children business objects
  'FundRaisingInfo.Business.FundRaisingCustomerSolicitorTeams
  '****************************************************************************************
  ReadOnly Property Solicitors() As IFundRaisingCustomerSolicitorTeams

  Property ExternalWealthDate() As Date
    Property ExternalWealthCode() As ICode
    Property ExternalWealthCodeString() As String
    ''' <summary>
    ''' Creates a moves plan for this prospect from the template with the given Long id. It takes
    ''' the solicitor and lead volunteer as master and sub ids plus a priority rating code string,
    ''' and the Boolean result goes back to the caller.
    ''' </summary>
    Function CreateMovesPlanForProspectFromTemplate(ByVal TemplateID As Long, ByVal SolicitorMasterId As String, ByVal SolicitorSubCustomerId As Integer, ByVal LeadVolunteerMasterID As String, ByVal LeadVolunteerSubID As Integer, ByVal PriorityRatingCode As String) As Boolean

  '****************************************************************************************
  'Linkage to children  FundRaisingInfo.Business.FundRaisingProspectMovesPlans
  '****************************************************************************************
    ReadOnly Property FundRaisingProspectMovesPlans() As IFundRaisingProspectMovesPlans

    ''' <summary>
    ''' MovePlans has the same collection type as FundRaisingProspectMovesPlans, so either can be
    ''' read into one IFundRaisingProspectMovesPlans variable.
    ''' </summary>
    ReadOnly Property MovePlans() As IFundRaisingProspectMovesPlans
    ''' <summary>
    ''' Solicitor master and sub ids are settable here, next to the FundRaisingSolicitor object.
    ''' CreateSolicitorCustomerTeamRecord takes no arguments, so whatever it needs must come from
    ''' this object's state rather than from parameters.
    ''' </summary>
    Property SolicitorMasterCustomerId() As String
    Property SolicitorSubCustomerId() As Integer

    ReadOnly Property InterestAreas() As ICustomerDemographics

    Property FundRaisingSolicitor() As IFundRaisingSolicitor
    Sub CreateSolicitorCustomerTeamRecord()

    ''' <summary>
    ''' These totals are Decimal, whereas IFundRaisingCredits declares its totals as Double. Mixing
    ''' the two needs a conversion, which Option Strict Off performs implicitly.
    ''' </summary>
    ReadOnly Property TotalSoftCredits() As Decimal
    ReadOnly Property TotalHardCredits() As Decimal

    ReadOnly Property FundRaisingCapabilityScores() As IFundRaisingCapabilityScores
    ReadOnly Property FundingInterests() As IFundRaisingCustomerFundingInterests
    ReadOnly Property FundingDisinterests() As IFundRaisingCustomerFundingDisinterests

    ''' <summary>
    ''' CurrentCapabilityScore returns a single score, while CapabilityScores and
    ''' FundRaisingCapabilityScores both return score collections of the same type.
    ''' </summary>
    ReadOnly Property CurrentCapabilityScore() As IFundRaisingCapabilityScore
    ReadOnly Property CapabilityScores() As IFundRaisingCapabilityScores
    ReadOnly Property HasPendingMovesPlan() As Boolean
    ReadOnly Property FundRaisingMatchingGiftOrderViewList() As IFundRaisingMatchingGiftOrderViewList
    ReadOnly Property Salutations() As ICustomerSalutations
    ReadOnly Property FundRaisingPlannedGivings() As IFundRaisingPlannedGivings
    ReadOnly Property FundRaisingProposals() As IFundRaisingProposals
    ReadOnly Property CustomerFundRaisingMatchingGiftPlans() As ICustomerFundRaisingMatchingGiftPlans
    ReadOnly Property RelationshipCount() As Integer

    '****************************************************************************************
    'Generation of Individual Moves for Prospect as well as generation of a set
    'of Individual Moves for Team Based on the selected template in the Moves Plan
    'FundRaising Prospects Moves Plan::SetMovesPlanIndvlMoveTeamAssignment
    'At Idnvl Move Creation as well as Re-Assignment the Team Assigned is codified at
    'usrFundRaisingMovesPlanTeamAssignment
    '****************************************************************************************
    Function CreateAdHocMovesPlan(ByVal MovesPlanType As String, ByVal SolicitorMasterCustomerId As String, ByVal SolicitorSubCustomerId As Integer, ByVal LeadVolunteerMasterID As String, ByVal LeadVolunteerSubID As Integer, ByVal PriorityRatingCode As String) As Boolean

    ''' <summary>
    ''' The three Get* functions return untyped System.Data.DataSet objects, so callers read tables
    ''' and columns by name rather than through business-object properties.
    ''' </summary>
    Function GetInvolvementData() As System.Data.DataSet
    Function GetRecentDonorActivities() As System.Data.DataSet
    Function GetRecentDonationOrders() As System.Data.DataSet

    ''' <summary>
    ''' Read-only display values: the constituent image and two path or URL strings, with the
    ''' customer comments collection and a header helper object.
    ''' </summary>
    ReadOnly Property DisplayConstituentImage() As String
    ReadOnly Property HeaderResourcesPath() As String
    ReadOnly Property ApplicationImagesURL() As String
    ReadOnly Property CustomerComments() As ICustomerComments
    ReadOnly Property CustomerHeaderHelper() As ICustomerHeaderHelper

  End Interface
End Namespace
