' Contract for one recorded funding disinterest of a customer: a Long id, the master and sub
' customer ids, the disinterest code as ICode and string, comments, and read-only audit and
' concurrency fields.
Option Strict Off
Imports System

Namespace FundRaisingInfo
  Public Interface IFundRaisingCustomerFundingDisinterest
    Inherits CALNENIX.API.Core.IBusinessObject

    Property FundRaisingCustomerDisinterestId() As Long
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    Property FundingDisinterestCode() As CALNENIX.API.Core.ICode
    Property FundingDisinterestCodeString() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property AddedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ConcurrencyId() As Long
    Property Comments() As String

  End Interface
End Namespace
