' Declares a get-only view of one customer's committee membership. It joins the member's contact
' and address data with the committee position, its dates, voting status and participation status.
' Two customer keys coexist, each a String plus an Integer: the member's
' MasterCustomerId/SubCustomerId and the committee's CommitteeMasterCustomer/CommitteeSubCustomer.
Imports System

Namespace WebInfo

    Public Interface IWebCustomerCommitteeInfoView
        Inherits Core.IBusinessObject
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
        ''' CommitteeMemberId is a Long identifier for this membership row, separate from both
        ''' customer key pairs.
        ''' </summary>
        ReadOnly Property CommitteeMemberId() As Long
        ReadOnly Property CommitteeMasterCustomer() As String
        ReadOnly Property CommitteeSubCustomer() As Integer
        ''' <summary>
        ''' Position, position subcode, voting status and participation status each appear as an
        ''' ICode plus a String twin.
        ''' </summary>
        ReadOnly Property PositionCode() As Core.ICode
        ReadOnly Property PositionCodeString() As String
        ''' <summary>
        ''' BeginDate and EndDate are non-nullable Dates, so an open-ended term cannot be a null
        ''' here.
        ''' </summary>
        ReadOnly Property BeginDate() As Date
        ReadOnly Property EndDate() As Date
        ReadOnly Property VotingStatusCode() As Core.ICode
        ReadOnly Property VotingStatusCodeString() As String
        ReadOnly Property PositionSubcode() As Core.ICode
        ReadOnly Property PositionSubcodeString() As String
        ReadOnly Property Comments() As String
        ReadOnly Property Address1() As String
        ReadOnly Property Address2() As String
        ReadOnly Property Address3() As String
        ReadOnly Property Address4() As String
        ReadOnly Property City() As String
        ReadOnly Property State() As String
        ReadOnly Property PostalCode() As String
        ''' <summary>
        ''' FormattedAddress sits beside the separate Address1–Address4, City, State and PostalCode
        ''' parts.
        ''' </summary>
        ReadOnly Property FormattedAddress() As String
        ReadOnly Property CompanyName() As String
        ReadOnly Property JobTitle() As String
        ReadOnly Property ParticipationStatusCode() As Core.ICode
        ReadOnly Property ParticipationStatusCodeString() As String
    End Interface

End Namespace
