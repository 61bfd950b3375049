' Typed collection contract for ICommitteeMemberListView rows. Unlike the household view rows,
' these rows let Comments be set.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo

Public Interface ICommitteeMemberListViewList
  Inherits IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Integer) As ICommitteeMemberListView

  Function CreateNew() As ICommitteeMemberListView

  Function AddNew() As ICommitteeMemberListView

  Function Add(ByVal Item As ICommitteeMemberListView) As Integer

  Sub Remove(ByVal Item As ICommitteeMemberListView)

  ''' <summary>
  ''' Fill takes the member id plus both committee and member customer key pairs. The sub ids are
  ''' Integer, as on the row's CommitteeSubId and MemberSubCustomerId.
  ''' </summary>
  Sub Fill(ByVal CommitteeMemberId As Long, ByVal CommitteeCustomerId As String, ByVal CommitteeSubId As Integer, ByVal MemberMasterCustomerId As String, ByVal MemberSubCustomerId As Integer)

End Interface

End Namespace
