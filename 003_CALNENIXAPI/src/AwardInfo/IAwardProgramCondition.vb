' One condition text attached to an award. It is keyed by AwardConditionId and AwardId, ordered by
' an Int32 SortOrder and classified by a condition type offered as ICode and String. Audit fields
' and ConcurrencyId are ReadOnly.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo

#Region " IAwardProgramCondition "

    Public Interface IAwardProgramCondition : Inherits IBusinessObject

        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        Property AwardConditionId() As Int64

        Property AwardId() As Int64

        Property Description() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As DateTime

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As DateTime

        ReadOnly Property ConcurrencyId() As Int64

        Property SortOrder() As Int32

        Property ConditionTypeCode() As ICode

        Property ConditionTypeCodeString() As String

    End Interface

#End Region

End Namespace
