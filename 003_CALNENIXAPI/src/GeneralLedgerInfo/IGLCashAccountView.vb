' Defines a flat view of a cash account row and a list of such rows. A row carries the receipt
' type, the debit account and its description, the default flags, a merchant id and the debit
' company number. Every member except ActiveFlag is read-only.
Imports System.Data.Common
Imports CALNENIX.API.ApplicationInfo
Imports System.Data.SqlClient
Imports CALNENIX.API.Core
Imports System.Data.OleDb
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.SolicitorInfo
Imports CALNENIX.API.GivingSocietyInfo
Imports CALNENIX.API.CreditCardInfo
Imports CALNENIX.API.FinancialInfo
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.GeneralLedgerInfo
Imports CALNENIX.API.UserSecurityInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.InventoriedProductInfo
Imports CALNENIX.API.ProductOrderInfo
Imports CALNENIX.API.ServiceOrderInfo
Imports CALNENIX.API.SolicitationCodeInfo

Namespace GeneralLedgerInfo

    Public Interface IGLCashAccountView
        Inherits IBusinessObject

        ReadOnly Property OrganizationId() As String

        ReadOnly Property OrganizationUnitId() As String

        ''' <summary>
        ''' ReceiptTypeCode is the only field in this view that is kept as an ICode.
        ''' </summary>
        ReadOnly Property ReceiptTypeCode() As ICode

        ReadOnly Property ReceiptTypeCodeString() As String

        ''' <summary>
        ''' DebitAccount is a plain String here, whereas IGLCashAccount offers it as both ICode and
        ''' String.
        ''' </summary>
        ReadOnly Property DebitAccount() As String

        ReadOnly Property DebitAccountDescription() As String

        ReadOnly Property DefaultFlag() As Boolean

        ReadOnly Property DefaultForWebFlag() As Boolean

        ReadOnly Property MerchantId() As String

        ReadOnly Property DebitCompanyNumber() As String

        Property ActiveFlag() As Boolean

    End Interface

    ''' <summary>
    ''' Unlike IGLCashAccounts, this list declares no Fill, so it offers only indexing, creation,
    ''' add and remove.
    ''' </summary>
    Public Interface IGLCashAccountViewList
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLCashAccountView

        Function CreateNew() As IGLCashAccountView

        Function AddNew() As IGLCashAccountView

        Function Add(ByVal Item As IGLCashAccountView) As Integer

        Sub Remove(ByVal Item As IGLCashAccountView)

    End Interface

End Namespace
