' Defines a solicitor goal. A goal is tied to a solicitor id pair, a goal period, a fiscal year
' and a fund, appeal and campaign, and it records a target amount against an actual donation
' amount.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


	Public Interface IFundRaisingSolicitorGoal
		Inherits IBusinessObject


		Property FundRaisingSolicitorGoalId As Long
		Property SolicitorMasterCustomer As String
		Property SolicitorSubCustomer As Integer
		Property BeginDate As DateTime
		Property GoalBeginDate As DateTime
		Property GoalEndDate As DateTime
		Property ActiveFlag As Boolean
		Property FiscalYear As String
		Property Fund As String
		Property Appeal As String
		Property Campaign As String
		Property GoalAmount As Decimal
		Property Comments As String
		ReadOnly Property AddedBy As String
		ReadOnly Property AddedOn As DateTime
		ReadOnly Property ChangedBy As String
		ReadOnly Property ChangedOn As DateTime
		ReadOnly Property ConcurrencyId As Long
		''' <summary>
		''' The fund, appeal and campaign objects are read-only, while their string keys above can
		''' be set.
		''' </summary>
		ReadOnly Property FundInfo As IFundRaisingFund
		Property OrganizationId As String
		Property OrganizationUnitId As String
		ReadOnly Property AppealInfo As IFundRaisingAppeal
		ReadOnly Property CampaignInfo As IFundRaisingCampaign
		''' <summary>
		''' ActualDonationAmount can be set directly, and it can also be recalculated by the method
		''' below.
		''' </summary>
		Property ActualDonationAmount As Decimal
		Property ExpectedDonationTypeCode As ICode
		Property ExpectedDonationTypeCodeString As String
		''' <summary>
		''' Takes no arguments and returns nothing, so any new value must show up through this
		''' object's own properties.
		''' </summary>
		Sub RecalculateActualGivingAmount()

	End Interface

End Namespace
