' Typed collection of IFundRaisingCustomerFundingDisinterest objects. Shadows members replace the
' base collection's untyped members so indexing, AddNew, CreateNew, Add and Remove deal in
' disinterest objects, and Fill is keyed by a Long disinterest id.
Option Strict Off
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
  Public Interface IFundRaisingCustomerFundingDisinterests
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingCustomerFundingDisinterest
    Shadows Function AddNew() As IFundRaisingCustomerFundingDisinterest
    Shadows Function CreateNew() As IFundRaisingCustomerFundingDisinterest
    Shadows Function Add(ByVal Item As IFundRaisingCustomerFundingDisinterest) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingCustomerFundingDisinterest)
    Sub Fill(ByVal FundRaisingCustomerDisinterestId As Long)
  End Interface
End Namespace
