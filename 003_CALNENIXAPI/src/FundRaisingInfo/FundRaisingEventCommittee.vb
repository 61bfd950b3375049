' Declares a committee member record linking a customer, by master and sub-customer ids, to a
' committee by FundRaisingEventCommitteeId, plus a collection contract filled by member id.
' Position, position sub-code, participation status and address type each come in an ICode and a
' string form. The member's customer, chosen address, tasks and name come back through read-only
' properties.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventCommitteeMember
        Inherits IBusinessObject

        Property FundRaisingEventCommitteeMemberId As Long
        Property FundRaisingEventCommitteeId As Long
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property PositionCode As ICode
        Property PositionCodeString As String
        Property ParticipationStatusCode As ICode
        Property ParticipationStatusCodeString As String
        Property ParticipationStatusDate As Date
        ''' <summary>
        ''' The only ICodeList member on this interface, and it is read-only.
        ''' </summary>
        ReadOnly Property ParticipationStatusCodeList As ICodeList
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long


        ReadOnly Property EventTasks As IFundRaisingEventTasks

        ReadOnly Property MemberStatusCode As String

        ReadOnly Property MemberCustomer As ICustomer

        ReadOnly Property MemberName As String

        ''' <summary>
        ''' NumOfMembers and IsMemberExists are read-only values reported on a single member object,
        ''' not on the collection.
        ''' </summary>
        ReadOnly Property NumOfMembers As Long

        ReadOnly Property IsMemberExists As Boolean

        ''' <summary>
        ''' MemberAddressId is settable by id, while MemberAddress returns the ICustomerAddress
        ''' object read-only.
        ''' </summary>
        Property MemberAddressId As Long
        Property MemberAddressTypeCode As ICode
        Property MemberAddressTypeCodeString As String

        ReadOnly Property MemberAddress As ICustomerAddress

        ''' <summary>
        ''' CalculatedLabelName has a setter, so callers can assign it directly.
        ''' </summary>
        Property CalculatedLabelName As String

        Property PositionSubCode As ICode


        Property PositionSubCodeString As String


    End Interface


    Public Interface IFundRaisingEventCommitteeMembers
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventCommitteeMember
        Function CreateNew() As IFundRaisingEventCommitteeMember
        Function AddNew() As IFundRaisingEventCommitteeMember
        Function Add(Item As IFundRaisingEventCommitteeMember) As Integer
        Sub Remove(Item As IFundRaisingEventCommitteeMember)
        Sub Fill(FundRaisingEventCommitteeMemberId As Long)
    End Interface

End Namespace
