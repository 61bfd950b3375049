' Declares a flattened view pairing an event budget's id, name and last calculation date with its
' event detail id and event name, plus a list contract filled by budget id.
Imports CALNENIX.API.Core
Namespace FundRaisingInfo
    Public Interface IFundRaisingEventBudgetView
        Inherits IBusinessObject
        ''' <summary>
        ''' The budget id is read-only while every other field in this view has a setter.
        ''' </summary>
        ReadOnly Property FundRaisingEventBudgetId As Long
        Property BudgetName As String
        Property LastCalculatedDate As Date
        Property FundRaisingEventDetailId As Long
        Property EventName As String

    End Interface
    Public Interface IFundRaisingEventBudgetViewList
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventBudgetView
        Function CreateNew() As IFundRaisingEventBudgetView
        Function AddNew() As IFundRaisingEventBudgetView
        Function Add(Item As IFundRaisingEventBudgetView) As Integer
        Sub Remove(Item As IFundRaisingEventBudgetView)
        Sub Fill(FundRaisingEventBudgetId As Long)
    End Interface
End Namespace
