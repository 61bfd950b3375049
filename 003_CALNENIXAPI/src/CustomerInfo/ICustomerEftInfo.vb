' A customer's bank account record, with routing number, bank name, account type, prenote status
' and date, and account status and date. A collection type holds these records and loads them
' through Fill using the record's Int64 id. Audit, concurrency, active flag, the customer record
' and derived display values are getter-only.
Namespace CustomerInfo

Public Interface ICustomerEftInfo
  Inherits CALNENIX.API.Core.IBusinessObject

  Property CustomerEftInfoId() As Int64
  Property MasterCustomerId() As String
  Property SubCustomerId() As Int32
  Property AccountDescription() As String
  Property RoutingNumber() As String
  Property BankName() As String
  Property AccountTypeCode() As Core.ICode
  Property AccountTypeCodeString() As String
  Property BankAccountNumber() As String
  Property BeginDate() As Date
  Property EndDate() As Date
  Property PrenoteStatusCode() As Core.ICode
  Property PrenoteStatusCodeString() As String
  Property PrenoteDate() As Date
  ''' <summary>
  ''' ActiveFlag is a read-only String here, not a Boolean as on the facility and merge records.
  ''' Callers have to compare its text rather than test it as a flag.
  ''' </summary>
  ReadOnly Property ActiveFlag() As String
  Property BankAccountStatusCode() As Core.ICode
  Property BankAccountStatusCodeString() As String
  Property BankAccountStatusDate() As Date
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ''' <summary>
  ''' ConcurrencyId is typed String on this record, whereas the other records in these interfaces
  ''' use Int64.
  ''' </summary>
  ReadOnly Property ConcurrencyId() As String
  ReadOnly Property CustomerInfo() As ICustomer
  ''' <summary>
  ''' The plain and encrypted account numbers can both be set. The last four digits and the
  ''' customer's last-first name can only be read.
  ''' </summary>
  Property BankAccountNumberEncrypted() As String
  ReadOnly Property Last4DigitBankAccountNo() As String
  ReadOnly Property CustomerLastFirstName() As String

End Interface

Public Interface ICustomerEftInfoList
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerEftInfo
  Function CreateNew() As ICustomerEftInfo
  Function AddNew() As ICustomerEftInfo
  Function Add(ByVal Item As ICustomerEftInfo) As Int32
  Sub Remove(ByVal Item As ICustomerEftInfo)
  Sub Fill(ByVal CustomerEftInfoId As Int64)

End Interface

End Namespace
