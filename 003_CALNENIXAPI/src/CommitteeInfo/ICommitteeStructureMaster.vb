' Describes one committee structure record keyed by a master customer string and a sub-customer
' number, with a begin and end date span. It links to detail and member collections, the customer
' and a position code list. Audit, concurrency and related-object members are read-only.
Namespace CommitteeInfo
Public Interface ICommitteeStructureMaster
    Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"
    Property CommitteeMasterCustomer() As String

    Property CommitteeSubCustomer() As Integer

    ''' <summary>
    ''' BeginDate is the same value that the collection's Fill and the three-argument
    ''' GetCurrentCommitteeStructure take as their third key.
    ''' </summary>
    Property BeginDate() As DateTime

    Property EndDate() As DateTime

    Property Description() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As DateTime

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As DateTime

    ReadOnly Property ConcurrencyId() As Int64

    ReadOnly Property Details() As ICommitteeStructureDetails

    ReadOnly Property Members() As ICommitteeMembers

    ReadOnly Property Customer() As CALNENIX.API.CustomerInfo.ICustomer

    ReadOnly Property EnforceCommitteeStructureFlag() As Boolean

    ReadOnly Property IsStructureCurrent() As Boolean

    ReadOnly Property PositionListForCommittee() As CALNENIX.API.Core.ICodeList

#End Region
End Interface
 
End Namespace
