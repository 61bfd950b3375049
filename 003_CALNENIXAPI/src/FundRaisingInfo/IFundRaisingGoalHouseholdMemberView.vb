Namespace FundRaisingInfo
''' <summary>
''' Every member is read-only except ActualDonationAmount. The member is named by a master and sub
''' customer ID pair, and Fund, Appeal and Campaign are plain String keys whose detail comes
''' read-only through FundInfo, AppealInfo and CampaignInfo. BeginDate, GoalBeginDate and
''' GoalEndDate are three separate dates, and FiscalYear is a String, not a code.
''' </summary>
Public Interface IFundRaisingGoalHouseholdMemberView
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Gets the customer household member ID.
    ''' </summary>
    ReadOnly Property CustomerHouseholdMemberId As Long


    ''' <summary>
    ''' Gets the customer household ID.
    ''' </summary>
    ReadOnly Property CustomerHouseholdId As String


    ''' <summary>
    ''' Gets the member name.
    ''' </summary>
    ReadOnly Property LastFirstName As String

    ''' <summary>
    ''' Gets the goal ID.
    ''' </summary>
    ReadOnly Property FundRaisingCustomerGoalId As Long


    ''' <summary>
    ''' Gets the owner organization ID.
    ''' </summary>
    ReadOnly Property OrganizationId As String


    ''' <summary>
    ''' Gets the owner organization unit ID.
    ''' </summary>
    ReadOnly Property OrganizationUnitId As String


    ''' <summary>
    ''' Gets the customer master customer ID.
    ''' </summary>
    ReadOnly Property MasterCustomerId As String


    ''' <summary>
    ''' Gets the customer sub customer ID.
    ''' </summary>
    ReadOnly Property SubCustomerId As Integer

    ''' <summary>
    ''' Gets the goal effective date goal begin
    ''' </summary>
    ReadOnly Property BeginDate As Date


    ''' <summary>
    ''' Gets the goal begin date -
    ''' </summary>
    ReadOnly Property GoalBeginDate As Date


    ''' <summary>
    ''' Gets the goal end date
    ''' </summary>
    ReadOnly Property GoalEndDate As Date


    ''' <summary>
    ''' Gets a value indicating whether this item is active.
    ''' </summary>
    ReadOnly Property ActiveFlag As Boolean

    ''' <summary>
    ''' Gets the goal fiscalYear.
    ''' </summary>
    ReadOnly Property FiscalYear As String

    ''' <summary>
    ''' Gets the goal Fund.
    ''' </summary>
    ReadOnly Property Fund As String

    ''' <summary>
    ''' Gets the goal Appeal.
    ''' </summary>
    ReadOnly Property Appeal As String

    ''' <summary>
    ''' Gets the goal Campaign.
    ''' </summary>
    ReadOnly Property Campaign As String

    ''' <summary>
    ''' Gets the goal goal amount.
    ''' </summary>
    ReadOnly Property GoalAmount As Decimal


    ''' <summary>
    ''' Gets the goal Comments.
    ''' </summary>
    ReadOnly Property Comments As String

    ''' <summary>
    ''' Gets the goal expected donation type code.
    ''' </summary>
    ReadOnly Property ExpectedDonationTypeCode As Core.ICode

    ''' <summary>
    ''' String form of ExpectedDonationTypeCode.
    ''' </summary>
    ReadOnly Property ExpectedDonationTypeCodeString As String

    ''' <summary>
    ''' Gets or sets the goal actual donation amount.
    ''' </summary>
    Property ActualDonationAmount As Decimal

    ''' <summary>
    ''' Gets the extended detail for the appeal.
    ''' </summary>
    ReadOnly Property AppealInfo As IFundRaisingAppeal


    ''' <summary>
    ''' Gets the extended detail for the campaign.
    ''' </summary>
    ReadOnly Property CampaignInfo As IFundRaisingCampaign


    ''' <summary>
    ''' Gets the extended detail for the fund.
    ''' </summary>
    ReadOnly Property FundInfo As IFundRaisingFund

#End Region

#Region " Methods "


    ''' <summary>
    ''' Parameterless method with no return value.
    ''' </summary>
    Sub RecalculateActualGivingAmount()


#End Region


End Interface
End Namespace
