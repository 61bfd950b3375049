' Typed collection of IFundRaisingCapabilityScore objects with Shadows members for typed access.
' Fill is keyed by a Decimal score id plus organization and unit, and UpdateEndDates is a
' parameterless operation over the collection.
Option Strict Off
Imports System
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingCapabilityScores
    Inherits IBusinessObjectCollection

    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingCapabilityScore
    Shadows Function AddNew() As IFundRaisingCapabilityScore
    Shadows Function CreateNew() As IFundRaisingCapabilityScore
    Shadows Function Add(ByVal Item As IFundRaisingCapabilityScore) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingCapabilityScore)
    Sub Fill(ByVal FundRaisingCustomerCapabilityScoreId As Decimal, ByVal OrganizationID As String, ByVal OrganizationUnitID As String)
    Sub UpdateEndDates()
End Interface
End Namespace
