' Declares a plan type identified by organization, unit and a type string, which match the three
' arguments of the plan-types collection's Fill. It owns a stages collection and a read-only flag
' reporting whether an active stage exists.
Namespace FundRaisingInfo

    Public Interface IFundRaisingMovesPlanType
        Inherits CALNENIX.API.Core.IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MovesPlanType() As String
        Property MovesPlanTypeDescription() As String
        Property ActiveFlag() As Boolean
        ReadOnly Property AddedOn() As Date
        ReadOnly Property AddedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property Stages() As IFundRaisingMovesPlanTypeStages


        ReadOnly Property HasActiveMovesStage() As Boolean

    End Interface

End Namespace
