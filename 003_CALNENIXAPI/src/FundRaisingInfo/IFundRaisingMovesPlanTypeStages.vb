' Defines the typed collection that IFundRaisingMovesPlanType.Stages returns. It has indexed
' access, creation, add and remove, and a Fill taking one Decimal stage id.
Namespace FundRaisingInfo

    Public Interface IFundRaisingMovesPlanTypeStages
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingMovesPlanTypeStage
        Function CreateNew() As IFundRaisingMovesPlanTypeStage
        Function AddNew() As IFundRaisingMovesPlanTypeStage
        Function Add(ByVal Item As IFundRaisingMovesPlanTypeStage) As Integer
        Sub Remove(ByVal Item As IFundRaisingMovesPlanTypeStage)
        Sub Fill(ByVal FundRaisingMovesPlanTypeStageId As Decimal)
    End Interface

End Namespace
