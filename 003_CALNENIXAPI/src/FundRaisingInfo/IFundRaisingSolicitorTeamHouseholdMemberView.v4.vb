' Declares a read-only view that joins a household member, given by member id, household id and
' last-first name, with one customer solicitor team assignment. The assignment side carries its
' team id, organization and unit, the customer's and the solicitor's master and sub ids, and the
' team. It also holds the team class as ICode and String, begin and end dates, an active flag,
' campaign, appeal, fund and comments.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


	Public Interface IFundRaisingSolicitorTeamHouseholdMemberView
		Inherits IBusinessObject

		ReadOnly Property CustomerHouseholdMemberId As Long
		ReadOnly Property CustomerHouseholdId As String


		ReadOnly Property LastFirstName As String

		ReadOnly Property FundRaisingCustomerSolicitorTeamId As Long
		ReadOnly Property OrganizationId As String
		ReadOnly Property OrganizationUnitId As String
		ReadOnly Property MasterCustomerId As String
		ReadOnly Property SubCustomerId As Integer
		ReadOnly Property SolicitorMasterCustomer As String
		ReadOnly Property SolicitorSubCustomer As Integer
		ReadOnly Property Team As String
		ReadOnly Property TeamClassCode As ICode
		ReadOnly Property TeamClassCodeString As String
		ReadOnly Property BeginDate As DateTime
		ReadOnly Property EndDate As DateTime
		ReadOnly Property ActiveFlag As Boolean
		ReadOnly Property Campaign As String
		ReadOnly Property Appeal As String
		ReadOnly Property Fund As String
		ReadOnly Property Comments As String
		''' <summary>
		''' Appeal, campaign and fund appear both as strings and as typed Info objects. The
		''' solicitor's name comes in last-first and label forms.
		''' </summary>
		ReadOnly Property AppealInfo As IFundRaisingAppeal
		ReadOnly Property CampaignInfo As IFundRaisingCampaign
		ReadOnly Property FundInfo As IFundRaisingFund
		ReadOnly Property SolicitorLastFirstName As String
		ReadOnly Property SolicitorLabelName As String

	End Interface

End Namespace
