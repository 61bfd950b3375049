' Defines the typed collection of task templates. It adds indexed access, item creation, add and
' remove, a Fill keyed by template id and task name, and a settable DeleteAll flag to the base
' collection contract.
Namespace FundRaisingInfo
Public Interface IFundRaisingMovesPlanTaskTemplates
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingMovesPlanTaskTemplate
    Function CreateNew() As IFundRaisingMovesPlanTaskTemplate
    Function AddNew() As IFundRaisingMovesPlanTaskTemplate
    Function Add(ByVal Item As IFundRaisingMovesPlanTaskTemplate) As Integer
    Sub Remove(ByVal Item As IFundRaisingMovesPlanTaskTemplate)
    Sub Fill(ByVal FundRaisingMovesPlanTemplateId As Decimal, ByVal TaskName As String)
    Property DeleteAll() As Boolean

End Interface

End Namespace
