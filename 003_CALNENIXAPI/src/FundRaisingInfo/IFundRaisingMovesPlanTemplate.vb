' Declares a plan template keyed by a Decimal id and scoped by organization and unit. Its tasks
' come through the task-template collection, whose Fill takes the same id type. Its plan type is
' given both as an ICode/string pair and as a full IFundRaisingMovesPlanType object.
Namespace FundRaisingInfo

    Public Interface IFundRaisingMovesPlanTemplate
        Inherits CALNENIX.API.Core.IBusinessObject

        Property FundRaisingMovesPlanTemplateId() As Decimal
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MovesPlanTypeTemplateName() As String
        Property Fund() As String
        Property Campaign() As String
        Property ActiveFlag() As Boolean
        ReadOnly Property AddedOn() As Date
        ReadOnly Property AddedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ConcurrencyId() As Long
        Property MovesPlanType() As CALNENIX.API.Core.ICode
        Property MovesPlanTypeString() As String
        ReadOnly Property Tasks() As IFundRaisingMovesPlanTaskTemplates
        ReadOnly Property PlanTypeInfo() As IFundRaisingMovesPlanType
    End Interface

End Namespace
