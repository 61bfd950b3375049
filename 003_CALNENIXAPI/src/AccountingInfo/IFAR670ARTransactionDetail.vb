' Detail line under a reporting-job AR transaction, holding account, function code, company, base
' amount and intercompany and consolidated GL postings, each with currency and exchange rate, plus
' read-only audit and concurrency fields.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFAR670ARTransactionDetail
        Inherits IBusinessObject

        Property ARTransactionNumber() As Long

        Property OrganizationId() As String

        Property Account() As String

        Property TransactionFunctionCode() As String

        Property OrderNumber() As String

        Property OrderLineNumber() As Decimal

        ''' <summary>
        ''' ReportingJobId is added here over IARTransactionDetail, along with ChangedBy, ChangedOn
        ''' and ConcurrencyId and a Decimal rather than Integer order line.
        ''' </summary>
        Property ReportingJobId() As Long

        Property CompanyNumber() As String

        Property BaseAmount() As Decimal

        Property IntercompanyGLTransactionNumber() As Long

        Property IntercompanyGLCurrency() As ICode

        Property IntercompanyGLCurrencyString() As String

        ''' <summary>
        ''' Named ExchangeRate here but Xrate in IARTransactionDetail.
        ''' </summary>
        Property IntercompanyGLExchangeRate() As Decimal

        Property ConsolidatedGLTransactionNumber() As Long

        Property ConsolidatedGLCurrency() As ICode

        Property ConsolidatedGLCurrencyString() As String

        Property ConsolidatedGLExchangeRate() As Decimal

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long
    End Interface
End Namespace
