' Typed collection contract for ICommitteeMember items, returned by
' ICommitteeNomination.CommitteeMembers.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo
Public Interface ICommitteeMembers
  Inherits IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Integer) As ICommitteeMember

  Function CreateNew() As ICommitteeMember

  Function AddNew() As ICommitteeMember

  Function Add(ByVal Item As ICommitteeMember) As Integer

  Sub Remove(ByVal Item As ICommitteeMember)

  ''' <summary>
  ''' Fill uses the same Long CommitteeMemberId that ICommitteeMember exposes as a settable
  ''' property.
  ''' </summary>
  Sub Fill(ByVal CommitteeMemberId As Long)


End Interface
End Namespace
