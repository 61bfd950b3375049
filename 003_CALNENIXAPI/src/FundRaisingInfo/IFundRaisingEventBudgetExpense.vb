' Declares one expense posted against a budget detail line by FundRaisingEventBudgetDetailId, with
' date, class code, amount, vendor, reference and contract, plus a collection contract filled by
' detail id and expense id together. The vendor is held both as a customer key pair and as
' free-text VendorName, and the customer record comes back read-only through VendorCustomer.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventBudgetExpense
        Inherits IBusinessObject

        Property FundRaisingEventBudgetDetailId As Long
        Property FundRaisingEventBudgetExpenseId As Long
        Property ExpenseDate As Date
        Property ExpenseClassCode As ICode
        Property ExpenseClassCodeString As String
        Property Amount As Decimal
        Property VendorMasterCustomerId As String
        Property VendorSubCustomerId As Integer
        Property VendorName As String
        Property ExpenseReference As String
        Property ExpenseContract As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        Property Comments As String

        ReadOnly Property VendorCustomer As ICustomer
        ''' <summary>
        ''' TotalExpenseAmount is settable on each expense object, alongside that expense's own
        ''' Amount.
        ''' </summary>
        Property TotalExpenseAmount As Decimal

        ReadOnly Property ConcurrencyId As Long

        ''' <summary>
        ''' Account, organization, organization unit and company number repeat on the expense the
        ''' same fields a budget detail line carries.
        ''' </summary>
        Property Account As String
        Property OrganizationId As String

        Property OrganizationUnitId As String
        Property CompanyNumber As String
    End Interface

    Public Interface IFundRaisingEventBudgetExpenses
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventBudgetExpense
        Function CreateNew() As IFundRaisingEventBudgetExpense
        Function AddNew() As IFundRaisingEventBudgetExpense
        Function Add(Item As IFundRaisingEventBudgetExpense) As Integer
        Sub Remove(Item As IFundRaisingEventBudgetExpense)
        ''' <summary>
        ''' Fill takes both the parent detail id and an expense id.
        ''' </summary>
        Sub Fill(FundRaisingEventBudgetDetailId As Long, FundRaisingEventBudgetExpenseId As Long)
    End Interface

End Namespace
