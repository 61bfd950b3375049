' Declares one stage of a plan type, with its own Decimal id, an integer sort order, a stage code
' as ICode and string, a Decimal pipeline percent and an active flag. Two methods move the stage
' within the sort order, next to a PreventRecursion flag, the same trio declared on task
' templates.
Namespace FundRaisingInfo

    Public Interface IFundRaisingMovesPlanTypeStage
        Inherits CALNENIX.API.Core.IBusinessObject

        Property FundRaisingMovesPlanTypeStageId() As Decimal
        Property SortOrder() As Integer
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MovesPlanType() As String
        Property MovesStageCode() As CALNENIX.API.Core.ICode
        Property MovesStageCodeString() As String
        Property PipelinePercent() As Decimal
        Property ActiveFlag() As Boolean
        ReadOnly Property AddedOn() As Date
        ReadOnly Property AddedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ConcurrencyId() As Long
        Property PreventRecursion() As Boolean
        Sub MoveSortOrderDown()
        Sub MoveSortOrderUp()
    End Interface

End Namespace
