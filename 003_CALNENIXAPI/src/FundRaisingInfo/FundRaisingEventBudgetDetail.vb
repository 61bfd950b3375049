' Declares one line of an event budget, linking a parent budget by FundRaisingEventBudgetId to an
' account within a company number, organization and organization unit, with a collection contract.
' Each line holds budgeted, actual and closed actual amounts as Decimal, a required-item flag, and
' read-only links to its product map, its expense records and its account.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventBudgetDetail
        Inherits IBusinessObject

        Property FundRaisingEventBudgetDetailId As Long
        Property FundRaisingEventBudgetId As Long
        Property CompanyNumber As String
        Property Account As String
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property Description As String
        Property BudgetAmount As Decimal
        Property ActualAmount As Decimal
        Property RequiredItemFlag As Boolean
        Property ClosedActualAmount As Decimal
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

        ReadOnly Property EventProductMapInfo As IFundRaisingEventProductMap

        ReadOnly Property EventBudgetExpenses As IFundRaisingEventBudgetExpenses

        ReadOnly Property EventAccountInfo As IFundRaisingEventAccount

        ''' <summary>
        ''' Variance has no setter, so callers cannot assign it; the interface does not state which
        ''' amounts it compares.
        ''' </summary>
        ReadOnly Property Variance As Decimal

        ''' <summary>
        ''' The product map id is settable while EventProductMapInfo is read-only, so the id is the
        ''' only settable handle on the mapping in this interface.
        ''' </summary>
        Property FundRaisingEventProductMapId As Long
    End Interface

    Public Interface IFundRaisingEventBudgetDetails
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventBudgetDetail
        Function CreateNew() As IFundRaisingEventBudgetDetail
        Function AddNew() As IFundRaisingEventBudgetDetail
        Function Add(Item As IFundRaisingEventBudgetDetail) As Integer
        Sub Remove(Item As IFundRaisingEventBudgetDetail)
        ''' <summary>
        ''' Fill takes both a detail id and an account code.
        ''' </summary>
        Sub Fill(FundRaisingEventBudgetDetailId As Long, Account As String)
    End Interface

End Namespace
