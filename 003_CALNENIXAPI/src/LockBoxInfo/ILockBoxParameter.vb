' Holds lock box processing settings for one organization unit. These cover batch automation and
' addition flags, a default receipt type and debit account, rules for old orders, unapplied
' receipts and payments above balance, the input file path, header lines to ignore, a date format,
' a currency, and a flag for amount decimals.
Imports CALNENIX.API.Core

Namespace LockBoxInfo
Public Interface ILockBoxParameter
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Foreign Key Properties "
    ''' <summary>
    ''' OrganizationUnitId is declared before OrganizationId here, and ILockBoxParameters.Fill
    ''' follows that same unit-first order.
    ''' </summary>
    Property OrganizationUnitId() As String
    Property OrganizationId() As String
    Property AutoCreateBatchFlag() As Boolean
    Property AutoPostBatchFlag() As Boolean
    Property AllowAdditionFlag() As Boolean
    Property ReceiptTypeCode() As CALNENIX.API.Core.ICode
    Property ReceiptTypeCodeString() As String
    Property DebitAccount() As String
    Property PayOldOrderFlag() As Boolean
    Property UnappliedReceiptFlag() As Boolean
    Property PayAboveBalanceFlag() As Boolean
    Property InputFilePath() As String
    ''' <summary>
    ''' HdrLinesToIgnore is an Integer count of leading lines, where 0 means no lines are skipped.
    ''' </summary>
    Property HdrLinesToIgnore() As Integer
    Property CreatePostedReceiptFlag() As Boolean

    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
#End Region

#Region " Child Properties "
#End Region

    ''' <summary>
    ''' The date format and currency each come as an ICode with a String twin.
    ''' </summary>
    Property DateFormatCode() As CALNENIX.API.Core.ICode
    Property DateFormatCodeString() As String
    Property CurrencyCode() As CALNENIX.API.Core.ICode
    Property CurrencyCodeString() As String
    Property AddDecimalToAmountsFlag() As Boolean

End Interface
End Namespace
