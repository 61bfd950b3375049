' Typed collection of IFundRaisingCustomerFundingInterest objects. Its Shadows members return
' interest objects instead of base-collection types, and Fill loads by a single Long interest id.
Option Strict Off
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
  Public Interface IFundRaisingCustomerFundingInterests
    Inherits CALNENIX.API.Core.IBusinessObjectCollection
    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingCustomerFundingInterest
    Shadows Function AddNew() As IFundRaisingCustomerFundingInterest
    Shadows Function CreateNew() As IFundRaisingCustomerFundingInterest
    Shadows Function Add(ByVal Item As IFundRaisingCustomerFundingInterest) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingCustomerFundingInterest)
    Sub Fill(ByVal FundRaisingCustomerInterestId As Long)

  End Interface
End Namespace
