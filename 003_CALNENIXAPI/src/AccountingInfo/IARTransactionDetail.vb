' Describes one detail line of an AR transaction as a business object. It holds the four values
' that the IARTransactionDetails Fill overload takes, an order line reference and a base amount.
' It also holds matching intercompany and consolidated general-ledger postings, each with a
' transaction number, a currency and an exchange rate. Audit stamps are read-only.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.GeneralLedgerInfo

Namespace AccountingInfo
    Public Interface IARTransactionDetail
        Inherits IBusinessObject

        Property ARTransactionNumber As Long
        Property OrganizationId As String
        Property Account As String
        Property TransactionFunctionCode As String
        Property OrderNumber As String
        Property OrderLineNumber As Integer
        Property CompanyNumber As String
        Property BaseAmount As Decimal
        Property IntercompanyGLTransactionNumber As Long
        Property IntercompanyGLCurrency As ICode
        Property IntercompanyGLCurrencyString As String
        Property IntercompanyGLXrate As Decimal
        Property ConsolidatedGLTransactionNumber As Long
        Property ConsolidatedGLCurrency As ICode
        Property ConsolidatedGLCurrencyString As String
        Property ConsolidatedGLXrate As Decimal
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime

#Region "NonDBParameters"
        ''' <summary>
        ''' These sit outside the column-backed properties, and both are read-only.
        ''' </summary>
        ReadOnly Property AccountInfo As IGLAccountMaster
        ReadOnly Property AccountDescription As String
#End Region
    End Interface
End Namespace
