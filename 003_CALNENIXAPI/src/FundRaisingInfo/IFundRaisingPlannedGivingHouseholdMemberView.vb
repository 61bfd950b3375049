' Declares a read-only row joining a household member, identified by a Long member id and a string
' household id, with a planned-giving plan's key, donor, type, status, principal and staff fields.
' No member is settable, and its list's Fill takes organization, unit and PlanId.
Namespace FundRaisingInfo
Public Interface IFundRaisingPlannedGivingHouseholdMemberView
    Inherits CALNENIX.API.Core.IBusinessObject

    ReadOnly Property CustomerHouseholdMemberId() As Long
    ReadOnly Property CustomerHouseholdId() As String
    ReadOnly Property LastFirstName() As String
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property PlanId() As String
    ReadOnly Property MasterCustomerId() As String
    ReadOnly Property SubCustomerId() As Integer
    ReadOnly Property PlanTypeCode() As CALNENIX.API.Core.ICode
    ReadOnly Property PlanTypeCodeString() As String
    ReadOnly Property PrincipalAmount() As Decimal
    ReadOnly Property PlanStatusCode() As CALNENIX.API.Core.ICode
    ReadOnly Property PlanStatusCodeString() As String
    ReadOnly Property StaffAssigned() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date

End Interface
End Namespace
