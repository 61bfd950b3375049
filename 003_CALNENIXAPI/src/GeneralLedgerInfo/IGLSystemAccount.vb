' Defines the system-level GL accounts for an organization, unit and company, and the collection
' that holds such records. Five accounts are each offered as an ICode, a String and a read-only
' IGLAccountMaster. An external payable account is held only as a plain String. Fill takes
' OrganizationId, OrganizationUnitId and CompanyNumber.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.GiftMembershipInfo
Namespace GeneralLedgerInfo

    Public Interface IGLSystemAccount
        Inherits CALNENIX.API.Core.IBusinessObject


        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' ExternalPayableAccount is a plain String with no ICode form and no IGLAccountMaster
        ''' getter, unlike PayableAccount below it.
        ''' </summary>
        Property ExternalPayableAccount() As String

        Property CompanyNumber() As ICode

        Property CompanyNumberString() As String

        Property CurrencyCorrectionAccount() As ICode

        Property CurrencyCorrectionAccountString() As String

        Property PayableAccount() As ICode

        Property PayableAccountString() As String

        Property ReceiptTransferAccount() As ICode

        Property ReceiptTransferAccountString() As String

        Property UnappliedReceiptAccount() As ICode

        Property UnappliedReceiptAccountString() As String

        Property UnearnedIncomeAccount() As ICode

        Property UnearnedIncomeAccountString() As String

        ''' <summary>
        ''' There are five read-only IGLAccountMaster getters, one for each ICode account, and
        ''' CompanyNumber has none.
        ''' </summary>
        ReadOnly Property PayableAccountInfo() As IGLAccountMaster

        ReadOnly Property CurrencyCorrectionAccountInfo() As IGLAccountMaster

        ReadOnly Property ReceiptTransferAccountInfo() As IGLAccountMaster

        ReadOnly Property UnappliedReceiptAccountInfo() As IGLAccountMaster

        ReadOnly Property UnearnedIncomeAccountInfo() As IGLAccountMaster

    End Interface

    Public Interface IGLSystemAccounts
        Inherits CALNENIX.API.Core.IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLSystemAccount

        Function CreateNew() As IGLSystemAccount

        Function AddNew() As IGLSystemAccount

        Function Add(ByVal Item As IGLSystemAccount) As Integer

        Sub Remove(ByVal Item As IGLSystemAccount)

        ''' <summary>
        ''' Fill's keys are the three scope values alone, and none of the account fields take part.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CompanyNumber As String)

    End Interface

End Namespace
