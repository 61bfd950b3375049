' Credit settings for a customer within an organization and organization unit. They include terms
' and status code pairs, a Decimal credit limit, credit comments, a PORequiredFlag and read-only
' audit and concurrency fields.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.Cache
Imports CALNENIX.API.Validation
Imports CALNENIX.API.AccountingInfo
Namespace CustomerInfo

    Public Interface ICustomerCreditInfo
        Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties"

#Region " From tt_a_cust_credit_info table"

        ''' <summary>
        ''' These four identity fields are the same values that ICustomerCreditInfoList.Fill takes.
        ''' </summary>
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property CreditTermsCode() As CALNENIX.API.Core.ICode
        Property CreditTermsCodeString() As String
        Property CreditLimit() As Decimal
        Property CreditStatusCode() As CALNENIX.API.Core.ICode
        Property CreditStatusCodeString() As String
        Property CreditComments() As String
        Property PORequiredFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

#End Region

#End Region

    End Interface

End Namespace
