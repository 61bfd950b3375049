' Holds committee structure masters, read by position through the default Item property, so
' callers can write list(i). Fill loads entries by master customer, sub-customer and begin date,
' the same three fields each ICommitteeStructureMaster carries.
Namespace CommitteeInfo
Public Interface ICommitteeStructureMasters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ICommitteeStructureMaster
    Function CreateNew() As ICommitteeStructureMaster
    Function AddNew() As ICommitteeStructureMaster
    Function Add(ByVal Item As ICommitteeStructureMaster) As Integer
    Sub Remove(ByVal Item As ICommitteeStructureMaster)
    Sub Fill(ByVal CommitteeMasterCustomer As String, ByVal CommitteeSubCustomer As Integer, ByVal BeginDate As DateTime)
    Function GetCurrentCommitteeStructure(ByVal CommitteeMasterCustomer As String, ByVal CommitteeSubCustomer As Integer, ByVal BeginDate As DateTime) As ICommitteeStructureMaster
    ''' <summary>
    ''' This overload drops BeginDate, so the choice of which structure counts as current rests with
    ''' the implementation.
    ''' </summary>
    Function GetCurrentCommitteeStructure(ByVal CommitteeMasterCustomer As String, ByVal CommitteeSubCustomer As Integer) As ICommitteeStructureMaster
End Interface
 
End Namespace
