' Declares one line of a budget template, tying a template by FundRaisingEventBudgetTemplateId to
' an account and company number with a description and required-item flag, plus a collection
' contract filled by the line's own FundRaisingEventBudgetTemplateDetailId.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventBudgetTemplateDetail
        Inherits IBusinessObject
        Property FundRaisingEventBudgetTemplateId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property DetailDescription As String
        Property RequiredItemFlag As Boolean
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        Property Account As String
        Property CompanyNumber As String
        Property FundRaisingEventBudgetTemplateDetailId As Long
        ''' <summary>
        ''' Despite the singular name, EventAccountInfo returns the IFundRaisingEventAccounts
        ''' collection, not a single IFundRaisingEventAccount.
        ''' </summary>
        ReadOnly Property EventAccountInfo As IFundRaisingEventAccounts
        ''' <summary>
        ''' BudgetAccountName is a settable string held on the line itself, apart from the
        ''' AccountName on any account in EventAccountInfo.
        ''' </summary>
        Property BudgetAccountName As String


    End Interface

    Public Interface IFundRaisingEventBudgetTemplateDetails
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventBudgetTemplateDetail
        Function CreateNew() As IFundRaisingEventBudgetTemplateDetail
        Function AddNew() As IFundRaisingEventBudgetTemplateDetail
        Function Add(Item As IFundRaisingEventBudgetTemplateDetail) As Integer
        Sub Remove(Item As IFundRaisingEventBudgetTemplateDetail)
        Sub Fill(FundRaisingEventBudgetTemplateDetailId As Long)
    End Interface

End Namespace
