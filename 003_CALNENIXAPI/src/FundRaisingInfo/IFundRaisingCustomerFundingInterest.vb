' Contract for one recorded funding interest of a customer, shaped like the disinterest type: a
' Long id, master and sub customer ids, the interest code as ICode and string, comments, and
' read-only audit and concurrency fields.
Option Strict Off
Imports System
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
  Public Interface IFundRaisingCustomerFundingInterest
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FundRaisingCustomerInterestId() As Long
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    Property FundingInterestCode() As CALNENIX.API.Core.ICode
    Property FundingInterestCodeString() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property AddedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ConcurrencyId() As Long
    Property Comments() As String

  End Interface
End Namespace
