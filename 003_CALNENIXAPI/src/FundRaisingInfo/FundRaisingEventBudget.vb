' Declares an event budget attached to one event detail and to a budget template, with its
' collection contract filled by budget id. The detail lines, the template and the event detail
' come back through read-only properties. CanAddExpense and AllowEditBudgetTemplate are read-only
' flags a caller can check before offering those actions.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventBudget
        Inherits IBusinessObject

        Property FundRaisingEventBudgetId As Long
        Property Description As String
        Property LastCalculationDate As Date
        ''' <summary>
        ''' Refers to another budget only by its Long id; no property here returns that budget as an
        ''' object.
        ''' </summary>
        Property PreviousYearBudgetId As Long
        Property FundRaisingEventDetailId As Long
        ReadOnly Property EventBudgetDetails As IFundRaisingEventBudgetDetails

        Property OrganizationId As String
        Property OrganizationUnitId As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        Property FundRaisingEventBudgetTemplateId As Long

        ReadOnly Property EventBudgetTemplateInfo As IFundRaisingEventBudgetTemplate
        ReadOnly Property EventDetailInfo As IFundRaisingEventDetail
        ReadOnly Property CanAddExpense As Boolean
        ReadOnly Property AllowEditBudgetTemplate As Boolean

        ''' <summary>
        ''' Removes a detail line named by both a budget id and an account code and reports the
        ''' outcome as a Boolean; the budget id is passed explicitly even though the budget already
        ''' carries FundRaisingEventBudgetId.
        ''' </summary>
        Function DeleteBudgetDetail(BudgetID As Long, BudgetAccount As String) As Boolean

    End Interface

    Public Interface IFundRaisingEventBudgets
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventBudget
        Function CreateNew() As IFundRaisingEventBudget
        Function AddNew() As IFundRaisingEventBudget
        Function Add(Item As IFundRaisingEventBudget) As Integer
        Sub Remove(Item As IFundRaisingEventBudget)
        Sub Fill(FundRaisingEventBudgetId As Long)
    End Interface

End Namespace
