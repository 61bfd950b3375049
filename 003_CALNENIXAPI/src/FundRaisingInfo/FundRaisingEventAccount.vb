' Declares a budget account record, keyed by the BudgetAccount string and scoped by organization
' and organization unit, with a collection contract filled by that account string. Besides
' editable name and description and read-only audit fields, an account exposes two read-only
' collections: budget template detail lines and budget detail lines.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventAccount
        Inherits IBusinessObject

        Property BudgetAccount As String
        Property AccountName As String
        Property AccountDescription As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        ReadOnly Property BudgetTemplateItems As IFundRaisingEventBudgetTemplateDetails

        Property OrganizationId As String
        Property OrganizationUnitId As String
        ReadOnly Property BudgetDetails As IFundRaisingEventBudgetDetails

    End Interface

    Public Interface IFundRaisingEventAccounts
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventAccount
        Function CreateNew() As IFundRaisingEventAccount
        Function AddNew() As IFundRaisingEventAccount
        Function Add(Item As IFundRaisingEventAccount) As Integer
        Sub Remove(Item As IFundRaisingEventAccount)
        ''' <summary>
        ''' Fill takes the string account code, unlike the Long id taken by Fill on the budget,
        ''' template and prize collections.
        ''' </summary>
        Sub Fill(BudgetAccount As String)
    End Interface

End Namespace
