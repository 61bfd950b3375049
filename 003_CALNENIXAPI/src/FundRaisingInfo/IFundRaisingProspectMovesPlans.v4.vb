' Defines the collection of prospect moves plans. It offers indexed access, create, add and
' remove, a Fill keyed by a single plan id, and checks for whether a prospect already has a plan.
Imports CALNENIX.API.Core
Namespace FundRaisingInfo

  Public Interface IFundRaisingProspectMovesPlans
    Inherits IBusinessObjectCollection

    Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingProspectMovesPlan
    Function CreateNew() As IFundRaisingProspectMovesPlan
    Function AddNew() As IFundRaisingProspectMovesPlan
    Overloads Function Add(Item As IFundRaisingProspectMovesPlan) As Integer
    Overloads Sub Remove(Item As IFundRaisingProspectMovesPlan)

    Sub Fill(
			 FundRaisingProspectMovesPlanId As Long
			)
    '' MovesPlans_CustomerActivit
    Overloads Function PlanExistsForProspect(MasterCustomerId As String, SubCustomerId As Integer, FundRaisingMovesPlanTemplateId As Long, ExcludeNewlyAddedPlan As Boolean) As Boolean
    ''' <summary>
    ''' This overload matches by plan type string instead of template id. Both overloads take
    ''' ExcludeNewlyAddedPlan, which controls whether unsaved plans count.
    ''' </summary>
    Overloads Function PlanExistsForProspect(MasterCustomerId As String, SubCustomerId As Integer, MovesPlanType As String, ExcludeNewlyAddedPlan As Boolean) As Boolean
  End Interface

End Namespace
