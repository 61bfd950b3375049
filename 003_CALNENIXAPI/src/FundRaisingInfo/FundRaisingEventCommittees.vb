' Declares an event committee attached to one event detail by FundRaisingEventDetailId, with a
' name, comments, national flag and three coded attributes, plus a collection contract filled by
' committee id. Class, type and status each come in an ICode and a string form, and the members,
' event detail and tasks are reachable through read-only properties.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventCommittee
        Inherits IBusinessObject

        Property FundRaisingEventCommitteeId As Long
        Property FundRaisingEventDetailId As Long
        Property CommitteeName As String
        Property CommitteeClass As ICode
        Property CommitteeClassString As String
        Property CommitteeTypeCode As ICode
        Property CommitteeTypeCodeString As String
        Property CommitteeStatusCode As ICode
        Property CommitteeStatusCodeString As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

        ReadOnly Property EventCommitteeMembers As IFundRaisingEventCommitteeMembers
        ReadOnly Property EventDetails As IFundRaisingEventDetail
        ''' <summary>
        ''' Tasks has the same type as EventTasks on a committee member, so task lists are exposed
        ''' on both the committee and each member.
        ''' </summary>
        ReadOnly Property Tasks As IFundRaisingEventTasks

        Property Comments As String
        Property NationalFlag As Boolean

    End Interface


    Public Interface IFundRaisingEventCommittees
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventCommittee
        Function CreateNew() As IFundRaisingEventCommittee
        Function AddNew() As IFundRaisingEventCommittee
        Function Add(Item As IFundRaisingEventCommittee) As Integer
        Sub Remove(Item As IFundRaisingEventCommittee)
        Sub Fill(FundRaisingEventCommitteeId As Long)
    End Interface

End Namespace
