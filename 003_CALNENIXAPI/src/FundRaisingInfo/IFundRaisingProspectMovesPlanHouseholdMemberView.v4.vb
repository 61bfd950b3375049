' Declares a read-only view that joins a household member, given by member id, household id and
' last-first name, with one moves plan's summary. The summary covers the plan id, the prospect's
' master and sub ids, organization and unit, start date, gift goal, and gift amount and date.
' Stage, status and plan type each come as an ICode plus a String.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


  Public Interface IFundRaisingProspectMovesPlanHouseholdMemberView
    Inherits IBusinessObject

    ReadOnly Property CustomerHouseholdMemberId As Long
    ReadOnly Property CustomerHouseholdId As String


    ReadOnly Property LastFirstName As String


    ReadOnly Property FundRaisingProspectMovesPlanId As Long
    ReadOnly Property MasterCustomerId As String
    ReadOnly Property SubCustomerId As Integer
    ReadOnly Property OrganizationId As String
    ReadOnly Property OrganizationUnitId As String
    ''' <summary>
    ''' This view names the stage MovesStageCode, while IFundRaisingProspectMovesPlan calls it
    ''' MovesPlanStageCode.
    ''' </summary>
    ReadOnly Property MovesStageCode As ICode
    ReadOnly Property MovesStageCodeString As String
    ReadOnly Property MovesPlanStatusCode As ICode
    ReadOnly Property MovesPlanStatusCodeString As String
    ReadOnly Property MovesPlanStartDate As DateTime
    ReadOnly Property GiftGoalAmount As Decimal
    ReadOnly Property GiftAmount As Decimal
    ReadOnly Property GiftDate As Date
    ReadOnly Property MovesPlanType As ICode
    ReadOnly Property MovesPlanTypeString As String

  End Interface

End Namespace
