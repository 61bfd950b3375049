' Typed collection of IFundRaisingCredit objects with a Long-keyed Fill and three read-only
' totals. The totals are Double here, whereas IFundRaisingCustomer declares its hard and soft
' totals as Decimal.
Option Strict Off
Imports System
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingCredits
    Inherits IBusinessObjectCollection

    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingCredit
    Shadows Function AddNew() As IFundRaisingCredit
    Shadows Function CreateNew() As IFundRaisingCredit
    Shadows Function Add(ByVal Item As IFundRaisingCredit) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingCredit)
    Sub Fill(ByVal FundRaisingCreditId As Long)
    ReadOnly Property TotalHardCredits() As Double
    ReadOnly Property TotalSoftCredits() As Double
    ReadOnly Property TotalCredits() As Double
End Interface
End Namespace
