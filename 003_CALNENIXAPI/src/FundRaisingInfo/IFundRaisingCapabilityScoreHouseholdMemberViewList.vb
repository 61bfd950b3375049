' Typed collection of household-member capability score views. Shadows members return
' IFundRaisingCapabilityScoreHouseholdMemberView, and Fill takes a Long capability score id, the
' same type that id has on the view.
Option Strict Off
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingCapabilityScoreHouseholdMemberViewList
    Inherits IBusinessObjectCollection

    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingCapabilityScoreHouseholdMemberView
    Shadows Function AddNew() As IFundRaisingCapabilityScoreHouseholdMemberView
    Shadows Function CreateNew() As IFundRaisingCapabilityScoreHouseholdMemberView
    Shadows Function Add(ByVal Item As IFundRaisingCapabilityScoreHouseholdMemberView) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingCapabilityScoreHouseholdMemberView)
    Sub Fill(ByVal FundRaisingCustomerCapabilityScoreId As Long)
End Interface
End Namespace
