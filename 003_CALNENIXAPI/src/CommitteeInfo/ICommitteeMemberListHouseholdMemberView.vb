Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo

''' <summary>
''' Read-only row about a committee membership and a household member. Every member is ReadOnly, so
''' nothing can be edited through this view. CustomerHouseholdMemberId is a Long, but
''' CustomerHouseholdId is a String.
''' </summary>
Public Interface ICommitteeMemberListHouseholdMemberView
  Inherits IBusinessObject

  #Region " Properties "

  ''' <summary>Gets the value of CustomerHouseholdMemberId.</summary>
  ReadOnly Property CustomerHouseholdMemberId() As Long

  'Get the value of CustomerHouseholdId
  ReadOnly Property CustomerHouseholdId() As String

  ''' <summary>Gets the value of CommitteeMemberId.</summary>
  ReadOnly Property CommitteeMemberId() As Long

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


  'Get the value of Comments
  ReadOnly Property Comments() As String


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


  'Get the value of PositionCode
  ReadOnly Property PositionCode() As ICode

  'Get the value of PositionCodeString
  ReadOnly Property PositionCodeString() As String

  'Get the value of PositionDesc
  ReadOnly Property PositionDesc() As String

  ''' <summary>Gets the value of BeginDate.</summary>
  ReadOnly Property BeginDate() As Date

  ''' <summary>Gets the value of EndDate.</summary>
  ReadOnly Property EndDate() As Date


  'Get the value of ParticipationStatusCode
  ReadOnly Property ParticipationStatusCode() As ICode

  'Get the value of ParticipationStatusCodeString
  ReadOnly Property ParticipationStatusCodeString() As String


  'Get the value of PositionSubcode
  ReadOnly Property PositionSubcode() As ICode

  'Get the value of PositionSubcodeString
  ReadOnly Property PositionSubcodeString() As String


  'Get the value of VotingStatusCode
  ReadOnly Property VotingStatusCode() As ICode

  'Get the value of VotingStatusCodeString
  ReadOnly Property VotingStatusCodeString() As String

  'Get the value of RepresentingMasterCustomer
  ReadOnly Property RepresentingMasterCustomer() As String

  'Get the value of RepresentingSubCustomer
  ReadOnly Property RepresentingSubCustomer() As Integer

  'Get the value of ParticipationStatusDesc
  ReadOnly Property ParticipationStatusDesc() As String

  'Get the value of CommitteeLastFirstName
  ReadOnly Property CommitteeLastFirstName() As String

  'Get the value of LastFirstName
  ReadOnly Property LastFirstName() As String

  'Get the value of OrganizationId
  ReadOnly Property OrganizationId() As String

  'Get the value of OrganizationUnitId
  ReadOnly Property OrganizationUnitId() As String

  ' VIP committee priority
  ReadOnly Property VipCommitteePriority() As Integer

  #End Region

  #Region " Object Properties "

  ''' <summary>
  ''' A plain String that sits beside the RepresentingMasterCustomer and RepresentingSubCustomer
  ''' pair.
  ''' </summary>
  ReadOnly Property RepresentName() As String


  ''' <summary>
  ''' These are the only members of the view that return ICustomer rather than plain values, and
  ''' they are read-only.
  ''' </summary>
  ReadOnly Property CommitteeInfo() As ICustomer

  ReadOnly Property MemberCustomerInfo() As ICustomer

  ReadOnly Property RepresentingCustomerInfo() As ICustomer

  #End Region

  #Region " Derived Attributes "

  ''' <summary>
  ''' A String kept apart from EndDate. EndDate is a Date and can never be Nothing, and no rule here
  ''' ties this text's format to EndDate.
  ''' </summary>
  ReadOnly Property EndDateString() As String

  #End Region


End Interface

End Namespace
