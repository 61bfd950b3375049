' Declares a task activity record with its own and task ids, a short description, an activity type
' code pair, a date, comments and audit fields. Unlike IFundRaisingEventTaskActivity, it has no
' ParentTask property.
Imports CALNENIX.API.Core
Namespace FundRaisingInfo

    Public Interface IFundRaisingEventTaskActvity
        Inherits IBusinessObject

#Region " Properties "

        Property FundRaisingEventTaskActivityId() As Long

        Property FundRaisingEventTaskId() As Long

        Property ShortDescription() As String

        Property ActivityTypeCode() As ICode

        Property ActivityTypeCodeString() As String

        Property ActivityDate() As Date

        Property Comments() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

#End Region 'Properties

    End Interface

End Namespace
