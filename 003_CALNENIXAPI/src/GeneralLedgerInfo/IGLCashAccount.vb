' Defines a cash account mapping scoped by organization and organization unit. It links a receipt
' type and a currency to a debit GL account and carries default and web-default flags, a merchant
' id and a vendor. Read-only properties lead to the matching IGLAccountMaster, the IARReceiptType
' and an IApplicationEftInfoList. The collection's Fill is keyed by OrganizationId,
' OrganizationUnitId, ReceiptTypeCode and DebitAccount.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CreditCardInfo
Imports CALNENIX.API.ApplicationInfo
Namespace GeneralLedgerInfo

    Public Interface IGLCashAccount
        Inherits IBusinessObject


        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        Property DefaultFlag() As Boolean

        Property DefaultForWebFlag() As Boolean

        Property MerchantId() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Returns the same IApplicationEftInfoList type whose Fill takes an organization, an
        ''' organization unit and an EFTAccountId.
        ''' </summary>
        ReadOnly Property ApplicationEftInfoList() As IApplicationEftInfoList

        ''' <summary>
        ''' This read-only String is separate from the settable CurrencyCode and CurrencyCodeString
        ''' pair further down.
        ''' </summary>
        ReadOnly Property CashAccountReceiptTypeCurrencyCode() As String

        Property CompanyNumber() As ICode

        Property CompanyNumberString() As String

        Property DebitAccount() As ICode

        Property DebitAccountString() As String

        ReadOnly Property DebitAccountInfo() As IGLAccountMaster

        Property CurrencyCode() As ICode

        Property CurrencyCodeString() As String

        ReadOnly Property ReceiptTypeInfo() As IARReceiptType

        Property ReceiptTypeCode() As ICode

        Property ReceiptTypeCodeString() As String

        Property Vendor() As String
    End Interface

    Public Interface IGLCashAccounts
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLCashAccount

        Function CreateNew() As IGLCashAccount

        Function AddNew() As IGLCashAccount

        Function Add(ByVal Item As IGLCashAccount) As Integer

        Sub Remove(ByVal Item As IGLCashAccount)

        ''' <summary>
        ''' CompanyNumber and CurrencyCode are not among Fill's keys.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ReceiptTypeCode As String, ByVal DebitAccount As String)

    End Interface

End Namespace
