' Represents one staged lock box payment line within a file and batch, identified by BankSeq. It
' carries the payor, order or invoice reference, receipt type, base and actual amounts with
' exchange rate and date, card fields, status, post date and resulting receipt number. The Boolean
' methods check the line's references and card data and create the receipt distributions that
' ReceiptDists exposes.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Shared.Types

Namespace LockBoxInfo
Public Interface ILockBoxHoldingDetail
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Foreign Key Properties "
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property Batch() As String
    Property FileId() As Long
    ''' <summary>
    ''' BankSeq is an Integer here, while the info view's ValidateTransactions, PostTransactions and
    ''' CreateUnappliedReceipt take it as a Long. An Integer widens to Long implicitly, but the
    ''' reverse needs an explicit conversion.
    ''' </summary>
    Property BankSeq() As Integer
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    Property OrderNumber() As String
    Property OrderLineNumber() As Integer
    Property ReceiptTypeCode() As CALNENIX.API.Core.ICode
    Property ReceiptTypeCodeString() As String
    Property BaseAmount() As Decimal
    Property ActualAmount() As Decimal
    Property Xrate() As Decimal
    ''' <summary>
    ''' XrateDate and the other Date fields are value types, so unset values read as Date.MinValue
    ''' and never as null.
    ''' </summary>
    Property XrateDate() As Date
    Property ReceiptReference() As String
    Property CCExpirationDate() As Date
    Property CCAuthorization() As String
    Property StatusCode() As CALNENIX.API.Core.ICode
    Property StatusCodeString() As String
    Property PostDate() As Date
    Property ReceiptNumber() As Long
    Property ErrorMessage() As String


    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
#End Region

#Region " Child Properties "
    ReadOnly Property ReceiptDists() As ILockBoxReceiptDists
#End Region

    Property InvoiceNumber() As String
    ''' <summary>
    ''' SelectedRecord is a settable Boolean, so selection state lives on each detail instance.
    ''' </summary>
    Property SelectedRecord() As Boolean
    Property CurrencyCode() As CALNENIX.API.Core.ICode
    Property CurrencyCodeString() As String
    ReadOnly Property LckHolderMasterInfo() As ILockBoxHoldingMasterInfoView
    ReadOnly Property ReceiptTypeInfo() As CALNENIX.API.AccountingInfo.IARReceiptType
    ReadOnly Property PayorCustomer() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property ReceiptTypeCodeList() As CALNENIX.API.Core.ICodeList
    Property AuthReference() As String

    ''' <summary>
    ''' MaxBankSeq returns an Integer, the same type as BankSeq.
    ''' </summary>
    Function MaxBankSeq() As Integer
    ''' <summary>
    ''' A caller can check IsLckReceiptDistRecCreated before calling CreateReceiptDist. Both report
    ''' only success or failure as a Boolean.
    ''' </summary>
    Function IsLckReceiptDistRecCreated() As Boolean
    Function CreateReceiptDist() As Boolean
    ''' <summary>
    ''' The order and invoice checks take their values as arguments and do not read this row's
    ''' properties. They can therefore test a candidate before it is assigned.
    ''' </summary>
    Function IsOrderNumberValid(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer) As Boolean
    Function IsInvoiceNumberValid(ByVal InvoiceNumber As String) As Boolean
    Function ValidatePresettledCCNo() As Boolean
    Function ExtractPartialCCNo() As String

End Interface
End Namespace
