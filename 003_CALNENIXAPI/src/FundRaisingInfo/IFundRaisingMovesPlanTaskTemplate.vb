' Declares one task in a plan template. The task points back to its parent template by a Decimal
' id and carries a sort position, a type, a description, a duration and two branch task names. It
' also exposes read-only audit stamps and two methods that shift it up or down within the sort
' order.
Namespace FundRaisingInfo

    Public Interface IFundRaisingMovesPlanTaskTemplate
        Inherits CALNENIX.API.Core.IBusinessObject

        Property FundRaisingMovesPlanTemplateId() As Decimal
        Property TaskName() As String
        Property TaskSortOrder() As Integer
        Property TaskTypeCode() As CALNENIX.API.Core.ICode
        Property TaskTypeCodeString() As String
        Property TaskDescription() As String
        Property DurationInDays() As Integer
        Property IfSuccessfulNextTaskName() As String
        Property IfNotSuccessfulNextTaskName() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property AddedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property SuccessTaskDescription() As String
        ReadOnly Property UnSuccessfulDescription() As String
        Property PreventRecursion() As Boolean
        Sub MoveSortOrderDown()
        Sub MoveSortOrderUp()

    End Interface
End Namespace
