' Defines the typed collection of planned-giving records, with indexed access, creation, add and
' remove, and a Fill keyed by organization, unit and the string PlanId.
Namespace FundRaisingInfo
Public Interface IFundRaisingPlannedGivings
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingPlannedGiving
    Function CreateNew() As IFundRaisingPlannedGiving
    Function AddNew() As IFundRaisingPlannedGiving
    Function Add(ByVal Item As IFundRaisingPlannedGiving) As Integer
    Sub Remove(ByVal Item As IFundRaisingPlannedGiving)
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal PlanId As String)
End Interface
End Namespace
