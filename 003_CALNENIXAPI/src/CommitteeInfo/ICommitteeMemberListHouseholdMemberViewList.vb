' Typed collection contract for ICommitteeMemberListHouseholdMemberView rows, whose properties are
' all ReadOnly.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo

Public Interface ICommitteeMemberListHouseholdMemberViewList
  Inherits IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Integer) As ICommitteeMemberListHouseholdMemberView

  Function CreateNew() As ICommitteeMemberListHouseholdMemberView

  Function AddNew() As ICommitteeMemberListHouseholdMemberView

  Function Add(ByVal Item As ICommitteeMemberListHouseholdMemberView) As Integer

  Sub Remove(ByVal Item As ICommitteeMemberListHouseholdMemberView)

  ''' <summary>
  ''' Fill takes a single CommitteeMemberId, the Long id that each view row and ICommitteeMember
  ''' also expose.
  ''' </summary>
  Sub Fill(ByVal CommitteeMemberId As Long)


End Interface

End Namespace
