' Defines the typed list of household-member planned-giving rows, with indexed access, creation,
' add and remove. Fill takes organization, unit and PlanId strings, the same key the
' planned-givings collection uses.
Namespace FundRaisingInfo
Public Interface IFundRaisingPlannedGivingHouseholdMemberViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingPlannedGivingHouseholdMemberView
    Function CreateNew() As IFundRaisingPlannedGivingHouseholdMemberView
    Function AddNew() As IFundRaisingPlannedGivingHouseholdMemberView
    Function Add(ByVal Item As IFundRaisingPlannedGivingHouseholdMemberView) As Integer
    Sub Remove(ByVal Item As IFundRaisingPlannedGivingHouseholdMemberView)
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal PlanId As String)


End Interface
End Namespace
