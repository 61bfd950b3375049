' Read-only row for picking a customer's bank account, keyed by the EFT info id. It shows the
' customer's last-first name, account type, bank name, the last four digits of the account number,
' its status with status date, and an end date.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo

    Public Interface ICustomerBankAccountChooserView
        Inherits IBusinessObject

        ReadOnly Property CustomerEftInfoId As Long
        ReadOnly Property MasterCustomerId As String
        ReadOnly Property SubCustomerId As Integer
        ReadOnly Property LastFirstName As String
        ReadOnly Property AccountTypeCode As ICode
        ReadOnly Property AccountTypeCodeString As String
        ReadOnly Property BankName As String
        ReadOnly Property Last4DigitbankAccountNumber As String
        ReadOnly Property BankAccountStatusCode As ICode
        ReadOnly Property BankAccountStatusCodeString As String
        ReadOnly Property BankAccountStatusDate As Date
        ReadOnly Property EndDate As Date

    End Interface

End Namespace
