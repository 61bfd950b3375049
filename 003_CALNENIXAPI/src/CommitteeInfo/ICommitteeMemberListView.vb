Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo

''' <summary>
''' One committee member shown as a list row. Comments is the only settable member; every other
''' value is read-only here.
''' </summary>
Public Interface ICommitteeMemberListView
  Inherits IBusinessObject

  #Region " Properties "

  'Get the value of CommitteeCustomerId
  ReadOnly Property CommitteeCustomerId() As String

  'Get the value of CommitteeSubId
  ReadOnly Property CommitteeSubId() As Integer

  'Get the value of MemberMasterCustomerId
  ReadOnly Property MemberMasterCustomerId() As String

  'Get the value of MemberSubCustomerId
  ReadOnly Property MemberSubCustomerId() As Integer

  'Get the value of MemberName
  ReadOnly Property MemberName() As String

  'Get the value of CommitteeName
  ReadOnly Property CommitteeName() As String


  'Get or Set the value of Comments
  Property Comments() As String


  'Get the value of PrimaryEmailAddress
  ReadOnly Property PrimaryEmailAddress() As String


  'Get the value of FormattedAddress
  ReadOnly Property FormattedAddress() As String

  'Get the value of City
  ReadOnly Property City() As String

  'Get the value of State
  ReadOnly Property State() As String

  'Get the value of PostalCode
  ReadOnly Property PostalCode() As String

  ''' <summary>
  ''' PositionCode and its String form are both read-only on this view.
  ''' </summary>
  ReadOnly Property PositionCode() As ICode
  ReadOnly Property PositionCodeString() As String

  ''' <summary>Gets the value of BeginDate.</summary>
  ReadOnly Property BeginDate() As Date

  ''' <summary>Gets the value of EndDate.</summary>
  ReadOnly Property EndDate() As Date

  'Get the value of OrganizationId
  ReadOnly Property OrganizationId() As String

  'Get the value of OrganizationUnitId
  ReadOnly Property OrganizationUnitId() As String

  'Get the value of LastFirstName
  ReadOnly Property LastFirstName() As String

  'Get the value of PositionDesc
  ReadOnly Property PositionDesc() As String

  'Get the value of ParticipationStatusDesc
  ReadOnly Property ParticipationStatusDesc() As String

  #End Region

  #Region " Object Properties "

  ''' <summary>
  ''' Read-only customer object. The member's keys remain available as MemberMasterCustomerId and
  ''' MemberSubCustomerId.
  ''' </summary>
  ReadOnly Property MemberCustomerInfo() As ICustomer


  'Get the value of PositionSubcode
  ReadOnly Property PositionSubCode() As ICode

  'Get the value of PositionSubcodeString
  ReadOnly Property PositionSubCodeString() As String


  'Get the value of VotingStatusCode
  ReadOnly Property VotingStatusCode() As ICode

  'Get the value of VotingStatusCodeString
  ReadOnly Property VotingStatusCodeString() As String


  'Get the value of RepresentingMasterCustomer
  ReadOnly Property RepresentingMasterCustomer() As String

  'Get the value of RepresentingSubCustomer
  ReadOnly Property RepresentingSubCustomer() As Integer

  ''' <summary>
  ''' Read-only customer for the represented party, alongside RepresentingMasterCustomer and
  ''' RepresentingSubCustomer.
  ''' </summary>
  ReadOnly Property RepresentingCustomerInfo() As ICustomer

  'Get the value of CommitteeMemberId
  ReadOnly Property CommitteeMemberId() As Long

  ''' <summary>
  ''' This code and its String form are read-only, so neither can be set from a list row.
  ''' </summary>
  ReadOnly Property ParticipationStatusCode() As ICode

  ReadOnly Property ParticipationStatusCodeString() As String
  'Derived attribute
  ReadOnly Property CommitteeLastFirstName() As String
  ''' <summary>
  ''' Read-only ICustomer for the committee, alongside CommitteeCustomerId and CommitteeSubId.
  ''' </summary>
  ReadOnly Property CommitteeInfo() As ICustomer

  ''' <summary>
  ''' A String kept apart from EndDate, which as a Date can never be Nothing.
  ''' </summary>
  ReadOnly Property EndDateString() As String
  ''' <summary>
  ''' Integer, so it can never be Nothing.
  ''' </summary>
  ReadOnly Property VipCommitteePriority() As Integer
  ReadOnly Property RepresentName() As String
  #End Region

End Interface

End Namespace
