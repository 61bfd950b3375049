' Declares one node of the organization tree with its accounting and ledger settings, default
' codes, report base URL and audit fields. It links the node to its child units, ledger, customer,
' country and member data, and offers a ComputeAccountMask method. Many codes appear twice, once
' as an ICode and once as a String.
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.GeneralLedgerInfo
Imports CALNENIX.API.PersonaSecurityInfo

Namespace ApplicationInfo
    ''' <summary>
    ''' IApplicationOrganization defines business object that represents a specific node 
    ''' in organizational tree. Organizational tree represents different operational 
    ''' institutions that utilize a single implementation of the application.
    ''' </summary>
    Public Interface IApplicationOrganization
        Inherits IBusinessObject

#Region " Properties "

        Property OrganizationId() As String
        Property OrganizationName() As String
        Property GLAccountLength() As Integer
        ''' <summary>
        ''' AccountingMethodCode and the other ICode properties each have a String twin. The
        ''' interface does not state that setting one updates the other, so code should read and
        ''' write the same form.
        ''' </summary>
        Property AccountingMethodCode() As ICode
        Property AccountingMethodCodeString() As String
        ''' <summary>
        ''' GLCloseDate is a Date while FiscalYearEnd is an Integer, so the year end is not stored
        ''' as a date.
        ''' </summary>
        Property GLCloseDate() As Date
        Property FiscalYearEnd() As Integer
        Property TaxCalcLevelCode() As ICode
        Property TaxCalcLevelCodeString() As String
        Property DefaultCreditTerms() As ICode
        Property DefaultCreditTermsString() As String
        Property AckInvoiceMethodCode() As ICode
        Property AckInvoiceMethodCodeString() As String
        Property PackingSlipMethodCode() As ICode
        Property PackingSlipMethodCodeString() As String
        Property ValidateGLSegmentFlag() As Boolean
        Property ReportBaseUrl() As String
        Property GLAccountSeparator() As String
        Property GLAccountMask() As String
        Property CurrencyCode() As ICode
        Property CurrencyCodeString() As String
        Property DefaultCountryCode() As ICode
        Property DefaultCountryCodeString() As String
        Property GLAccountRegularExpression() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

#End Region

#Region " Objects "

        ReadOnly Property OrganizationUnits() As IApplicationOrganizationUnits
        ReadOnly Property GLAccountMasters() As IGLAccountMasters
        ReadOnly Property GLAccountStructures() As IGLAccountStructures
        ReadOnly Property GLCompanies() As IGLCompanies
        ReadOnly Property CustomerBasisHistories() As ICustomerBasisHistories
        ReadOnly Property CustomerCEs() As ICustomerCEs
        ReadOnly Property CustomerCertifications() As ICustomerCertifications
        ReadOnly Property GLIntercompanyAccounts() As IGLIntercompanyAccounts
        Property FixedGLAcctLengthFlag() As Boolean
        ''' <summary>
        ''' DefaultCountryInfo returns a countries collection, not a single country, even though
        ''' DefaultCountryCode holds one code.
        ''' </summary>
        ReadOnly Property DefaultCountryInfo() As IApplicationCountries
        ReadOnly Property UserOrganization() As IPersonaSecurityOrganizationMember

#End Region

        ''' <summary>
        ''' ComputeAccountMask takes no arguments and returns nothing, so callers see its effect
        ''' only through state, with GLAccountMask being the property named for the mask.
        ''' </summary>
        Sub ComputeAccountMask()

    End Interface
End Namespace
