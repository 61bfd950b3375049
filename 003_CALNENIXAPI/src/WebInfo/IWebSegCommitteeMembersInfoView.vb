' View that joins a customer's contact and address data to one committee membership. It covers the
' committee customer, position, voting status, dates and segment rule data. Every member is a
' getter except CustomerId.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebSegCommitteeMembersInfoView
	Inherits IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Customers are identified by a String master id plus an Integer sub id; the same pair appears
    ''' below for the committee.
    ''' </summary>
    ReadOnly Property MasterCustomerId() As String
    ReadOnly Property SubCustomerId() As Integer
    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property LabelName() As String
    ReadOnly Property SearchName() As String
    ReadOnly Property PrimaryPhone() As String
    ReadOnly Property PrimaryFax() As String
    ReadOnly Property PrimaryEmailAddress() As String
    ReadOnly Property AllowEmailFlag() As Boolean
    ReadOnly Property PublishPrimaryEmailFlag() As Boolean
    ''' <summary>
    ''' CommitteeMemberId is a Long key for the membership row itself.
    ''' </summary>
    ReadOnly Property CommitteeMemberId() As Long
    ReadOnly Property CommitteeMasterCustomer() As String
    ReadOnly Property CommitteeSubCustomer() As Integer
    ''' <summary>
    ''' Position, voting status and position subcode each come as an ICode with a String form.
    ''' </summary>
    ReadOnly Property PositionCode() As ICode
    ReadOnly Property PositionCodeString() As String
    ReadOnly Property BeginDate() As Date
    ReadOnly Property EndDate() As Date
    ReadOnly Property VotingStatusCode() As ICode
    ReadOnly Property VotingStatusCodeString() As String
    ReadOnly Property PositionSubcode() As ICode
    ReadOnly Property PositionSubcodeString() As String
    ReadOnly Property Comments() As String
    ''' <summary>
    ''' Four address lines, city, state and postal code sit beside FormattedAddress, a single String
    ''' form of the address.
    ''' </summary>
    ReadOnly Property Address1() As String
    ReadOnly Property Address2() As String
    ReadOnly Property Address3() As String
    Readonly Property Address4() As String
    ReadOnly Property City() As String
    ReadOnly Property State() As String
    ReadOnly Property PostalCode() As String
    ReadOnly Property FormattedAddress() As String
    ReadOnly Property CompanyName() As String
    ReadOnly Property JobTitle() As String
    ''' <summary>
    ''' SegmentRuleCode, the two qualifiers and the description are plain Strings, not ICode values.
    ''' </summary>
    ReadOnly Property SegmentRuleCode() As String
    ReadOnly Property SegmentQualifier1() As String
    ReadOnly Property SegmentQualifier2() As String
    ReadOnly Property SegmentDescription() As String
    ''' <summary>
    ''' CustomerId is the only settable member of this view.
    ''' </summary>
    Property CustomerId() As String
    ReadOnly Property Rank() As String

#End Region

End Interface

End Namespace
