' Defines one stage entry of a prospect moves plan. Each entry is linked to its parent plan by
' FundRaisingProspectMovesPlanId and holds a stage code, a date and comments. A solicitor id pair
' rides along for capability scoring.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

  Public Interface IFundRaisingProspectMovesPlanStage
    Inherits IBusinessObject


    ''' <summary>
    ''' The stage id is a Decimal, while the parent plan id on the next line is a Long.
    ''' </summary>
    Property FundRaisingProspectMovesPlanStageId As Decimal
    Property FundRaisingProspectMovesPlanId As Long
    Property MovesStageCode As ICode
    Property MovesStageCodeString As String
    Property MovesStageDate As DateTime
    Property Comments As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ConcurrencyId As Long

    'Solicitor cust id required for capability scores assessment
    Property SolicitorMasterCustomerId As String
    Property SolicitorSubCustomerID As Integer

  End Interface

End Namespace
