' Declares the collection of moves plan stages with an Integer-indexed ItemById and CreateNew,
' AddNew, Add and Remove members. Fill is keyed by a Decimal stage id, matching
' IFundRaisingProspectMovesPlanStage, rather than by the parent plan id.
Imports CALNENIX.API.Core


Namespace FundRaisingInfo


  Public Interface IFundRaisingProspectMovesPlanStages
    Inherits IBusinessObjectCollection

    Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingProspectMovesPlanStage
    Function CreateNew() As IFundRaisingProspectMovesPlanStage
    Function AddNew() As IFundRaisingProspectMovesPlanStage
    Overloads Function Add(Item As IFundRaisingProspectMovesPlanStage) As Integer
    Overloads Sub Remove(Item As IFundRaisingProspectMovesPlanStage)

    Sub Fill(
     FundRaisingProspectMovesPlanStageId As Decimal
)

  End Interface

End Namespace
