' Defines the typed collection of plan templates, with indexed access, item creation, add and
' remove, and a Fill that takes a single Decimal template id.
Namespace FundRaisingInfo
    Public Interface IFundRaisingMovesPlanTemplates
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingMovesPlanTemplate
        Function CreateNew() As IFundRaisingMovesPlanTemplate
        Function AddNew() As IFundRaisingMovesPlanTemplate
        Function Add(ByVal Item As IFundRaisingMovesPlanTemplate) As Integer
        Sub Remove(ByVal Item As IFundRaisingMovesPlanTemplate)
        Sub Fill(ByVal FundRaisingMovesPlanTemplateId As Decimal)

    End Interface

End Namespace
