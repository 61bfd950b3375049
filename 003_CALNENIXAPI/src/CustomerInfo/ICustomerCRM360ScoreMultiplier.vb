' Describes one set of CRM 360 score weights. Each activity category gets a Decimal multiplier,
' paired with a String property of the same name plus Description. The multipliers are grouped
' under transactions, internal engagement, external engagement and internal credentials, and a
' meeting attendance pair sits apart at the end. The record is keyed by a String id. Its audit and
' concurrency values can be read but not assigned through this interface.
' ICustomerCRM360ScoreMultipliers holds these records and fills them by that same String id.
Imports System.Xml.Serialization
Imports CALNENIX.API.Core

Namespace CustomerInfo
    ''' <summary>
    ''' Customer CRM 360 Score Multiplier Interface
    ''' </summary>
    Public Interface ICustomerCRM360ScoreMultiplier
        Inherits CALNENIX.API.Core.IBusinessObject

        ''' <summary>
        ''' This is the key that ICustomerCRM360ScoreMultipliers.Fill takes. It is a String, not the
        ''' Long used by most record ids in this namespace.
        ''' </summary>
        Property CustomerCRM360ScoreMultiplierId() As String

        '**** Transactions
        Property MeetingTransaction() As Decimal
        Property InventoryProductTransaction() As Decimal
        Property GiftTransaction() As Decimal
        Property PledgeTransaction() As Decimal
        Property SubscriptionTransaction() As Decimal
        Property ExhibitTransaction() As Decimal
        Property AdvertisingTransaction() As Decimal
        Property OtherTransaction() As Decimal
        Property SponsorshipTransaction() As Decimal

        '**** Internal Engagement
        Property Committee() As Decimal
        Property Membership() As Decimal
        Property AbstractAuthored() As Decimal
        Property AbstractReviewed() As Decimal
        Property VolunteerJobAssignment() As Decimal
        Property AwardNominee() As Decimal
        Property AwardNominationSubmitted() As Decimal
        Property AwardReviewed() As Decimal

        '**** External Engagement
        Property MembershipDues() As Decimal
        Property SocialCommunity() As Decimal
        Property SocialCommunityContributor() As Decimal
        Property SocialInfluencer() As Decimal

        '**** Internal Credentials
        Property Certification() As Decimal

        '**** Transactions Descriptions
        Property MeetingTransactionDescription() As String
        Property InventoryProductTransactionDescription() As String
        Property GiftTransactionDescription() As String
        Property PledgeTransactionDescription() As String
        Property SubscriptionTransactionDescription() As String
        Property ExhibitTransactionDescription() As String
        Property AdvertisingTransactionDescription() As String
        Property OtherTransactionDescription() As String
        Property SponsorshipTransactionDescription() As String

        '**** Internal Engagement Descriptions
        Property CommitteeDescription() As String
        Property MembershipDescription() As String
        Property AbstractAuthoredDescription() As String
        Property AbstractReviewedDescription() As String
        Property VolunteerJobAssignmentDescription() As String
        Property AwardNomineeDescription() As String
        Property AwardNominationSubmittedDescription() As String
        Property AwardReviewedDescription() As String

        '**** External Engagement Descriptions
        Property MembershipDuesDescription() As String
        Property SocialCommunityDescription() As String
        Property SocialCommunityContributorDescription() As String
        Property SocialInfluencerDescription() As String

        '**** Internal Credentials Description
        Property CertificationDescription() As String

        ''' <summary>
        ''' The audit values are ReadOnly here, so code working through this interface cannot stamp
        ''' them itself.
        ''' </summary>
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ''' <summary>
        ''' ConcurrencyId is a String on this type, whereas the other records in this namespace
        ''' expose it as Long.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As String

        ''' <summary>
        ''' MeetingAttendance and its description follow the same value-plus-text pattern as the
        ''' grouped members above, but they stand outside the commented groups.
        ''' </summary>
        Property MeetingAttendance() As Decimal
        Property MeetingAttendanceDescription() As String
    End Interface
End Namespace
