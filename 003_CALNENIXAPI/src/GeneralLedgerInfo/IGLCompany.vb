' Defines a GL company within an organization and the collection of companies. Through read-only
' properties, a company leads to its account masters, intercompany accounts, sales and VAT taxes,
' EFT info, organization and organization unit. The collection adds operations that copy accounts
' into a company, either from another company or from an account mask, and an operation that
' resets accounts.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CreditCardInfo
Imports CALNENIX.API.FinancialInfo
Imports CALNENIX.API.ApplicationInfo

Namespace GeneralLedgerInfo

    Public Interface IGLCompany
        Inherits IBusinessObject


        Property OrganizationId() As String

        Property CompanyNumber() As String

        Property CompanyName() As String

        Property OrganizationUnitId() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property AccountMasters() As IGLAccountMasters

        ReadOnly Property IntercompanyAccounts() As IGLIntercompanyAccounts

        ReadOnly Property OrderSalesTaxes() As IOrderSalesTaxes

        ReadOnly Property OrderVATTaxes() As IOrderVATTaxes

        ReadOnly Property ApplicationEftInfoList() As IApplicationEftInfoList

        ReadOnly Property OrganizationInfo() As IApplicationOrganization

        ReadOnly Property OrganizationUnitInfo() As IApplicationOrganizationUnit

        ReadOnly Property FGLCompanies() As ICodeList

        ''' <summary>
        ''' AccountsForCompany shares the IGLAccountMasters type with AccountMasters.
        ''' </summary>
        ReadOnly Property AccountsForCompany() As IGLAccountMasters

        ''' <summary>
        ''' IsAccountExistsForCompany is a read-only Boolean and takes no argument, so it answers
        ''' for this company alone.
        ''' </summary>
        ReadOnly Property IsAccountExistsForCompany() As Boolean

    End Interface

    Public Interface IGLCompanies
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLCompany

        Function CreateNew() As IGLCompany

        Function AddNew() As IGLCompany

        Function Add(ByVal Item As IGLCompany) As Integer

        Sub Remove(ByVal Item As IGLCompany)

        Sub Fill(ByVal OrganizationId As String, ByVal CompanyNumber As String)

        ''' <summary>
        ''' Every argument here is a String, including the company numbers. CopyAccountsFromMask
        ''' instead takes CompanyToNumber as a Long, so callers moving between the two methods must
        ''' convert the type.
        ''' </summary>
        Sub CopyAccountsFromCompany(CompanyFromNumber As String, AccountMask As String, CompanyToNumber As String, CompanyToName As String)

        Sub CopyAccountsFromMask(ByVal CompanyToNumber As Long, ByVal CompanyToName As String, AccountMaskTo As String)

        ''' <summary>
        ''' ResetAccounts takes no arguments, so it works on whatever the collection already holds.
        ''' </summary>
        Sub ResetAccounts()

    End Interface

End Namespace
