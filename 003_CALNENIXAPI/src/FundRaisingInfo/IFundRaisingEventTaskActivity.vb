' Declares one activity under an event task. It holds its own id and its task's id, an activity
' type code pair, a date, a short description and comments, audit fields, and a read-only
' ParentTask link.
Imports CALNENIX.API.Core
Namespace FundRaisingInfo

    Public Interface IFundRaisingEventTaskActivity
        Inherits IBusinessObject

#Region " Properties "

        Property FundRaisingEventTaskActivityId() As Long

        Property FundRaisingEventTaskId() As Long

        Property ActivityTypeCode() As ICode

        Property ActivityTypeCodeString() As String

        Property ActivityDate() As Date

        Property ShortDescription() As String

        Property Comments() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property ParentTask() As IFundRaisingEventTask

#End Region 'Properties

    End Interface

End Namespace
