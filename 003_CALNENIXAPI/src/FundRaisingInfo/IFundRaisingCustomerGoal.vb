' Contract for a customer's giving goal within an organization and unit. It sets a goal amount
' against an actual donation amount, with begin and goal date spans, a fiscal year, and fund,
' appeal and campaign keys. AppealInfo, FundInfo and CampaignInfo return the objects for those
' three keys.
Option Strict Off
Imports System
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

Public Interface IFundRaisingCustomerGoal
  Inherits CALNENIX.API.Core.IBusinessObject

  Property FundRaisingCustomerGoalId() As Long
  Property OrganizationId() As String
  Property OrganizationUnitId() As String
  Property MasterCustomerId() As String
  Property SubCustomerId() As Integer
  Property BeginDate() As Date
  Property GoalBeginDate() As Date
  Property GoalEndDate() As Date
  Property ActiveFlag() As Boolean
  Property FiscalYear() As String
  Property Fund() As String
  Property Appeal() As String
  Property Campaign() As String
  Property GoalAmount() As Decimal
  Property Comments() As String
  Property ExpectedDonationTypeCode() As CALNENIX.API.Core.ICode
  Property ExpectedDonationTypeCodeString() As String
  Property ActualDonationAmount() As Decimal
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Long

  '**************************
  'Foreign Keys
  '**************************
  ReadOnly Property AppealInfo() As IFundRaisingAppeal
  ReadOnly Property FundInfo() As IFundRaisingFund
  ReadOnly Property CampaignInfo() As IFundRaisingCampaign

  ''' <summary>
  ''' RecalculateActualGivingAmount takes no inputs and returns nothing. ActualDonationAmount is the
  ''' property on this type that holds an actual amount and is also directly settable.
  ''' </summary>
  Sub RecalculateActualGivingAmount()

End Interface
End Namespace
