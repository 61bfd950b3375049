' Declares one task inside a moves plan: its plan id, name, sort order, type, description,
' duration in days and projected completion date. It also holds the names of the next task on
' success and on failure, a status with its date, a letter code, an email-sent flag, a product id
' and a plan-completion flag. Read-only members reach the task's activities, the owning plans
' collection and the prospect.
Imports CALNENIX.API.Core

Imports CALNENIX.API.CustomerInfo

Namespace FundRaisingInfo

  Public Interface IFundRaisingProspectMovesPlanTask
    Inherits IBusinessObject


    Property FundRaisingProspectMovesPlanId As Long
    Property TaskName As String
    Property TaskSortOrder As Integer
    Property TaskTypeCode As ICode
    Property TaskTypeCodeString As String
    Property TaskDescription As String
    Property DurationInDays As Integer
    Property ProjectedCompletionDate As DateTime
    ''' <summary>
    ''' The follow-on tasks are referenced by name strings, not by an id.
    ''' </summary>
    Property IfSuccessfulNextTaskName As String
    Property IfNotSuccessfulNextTaskName As String
    Property TaskStatusCode As ICode
    Property TaskStatusCodeString As String
    Property TaskStatusDate As DateTime
    Property LetterId As ICode
    Property LetterIdString As String
    Property EmailSentFlag As Boolean
    Property ProductId As Long
    Property ConsiderPlanCompletedFlag As Boolean
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property AddedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property Activities As ICustomerActivities
    ReadOnly Property SuccessTaskDescription As String
    ReadOnly Property UnSuccessfulTaskDescription As String
    Sub MoveSortOrderDown()
    Sub MoveSortOrderUp()
    Property PreventRecursion As Boolean
    ''' <summary>
    ''' ProspectMovesPlan returns the IFundRaisingProspectMovesPlans collection type, not a single
    ''' plan.
    ''' </summary>
    ReadOnly Property ProspectMovesPlan As IFundRaisingProspectMovesPlans
    ReadOnly Property ProspectPerTask As ICustomer
    ReadOnly Property ProspectLastFirstName As String
    ReadOnly Property PlanTypeCode As String
    ReadOnly Property TaskActivities As ICustomerActivities

  End Interface

End Namespace
