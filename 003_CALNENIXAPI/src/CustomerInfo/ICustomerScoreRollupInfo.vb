' Holds one customer's rolled-up scores, with the same areas, Lifetime and Fytd pairs, Display
' members and totals as ICustomerScoreInfo. Here the customer key and most raw area scores are
' settable, while every Display member, every total, the meeting attendance scores, the two dates
' and the id stay ReadOnly. A caller can therefore assign area scores but can only read totals and
' display figures. ICustomerScoreRollupInfoList fills collections of these by an Integer id.
Imports CALNENIX.API.Core


Namespace CustomerInfo
    Public Interface ICustomerScoreRollupInfo
        Inherits IBusinessObject

        ''' <summary>
        ''' MasterCustomerId and SubCustomerId are settable here, whereas ICustomerScoreInfo exposes
        ''' its customer key only for reading.
        ''' </summary>
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        ''' <summary>
        ''' The raw area scores follow as Lifetime-then-Fytd pairs, each a settable Decimal.
        ''' </summary>
        Property MeetingScoreLifetime() As Decimal
        Property MeetingScoreFytd() As Decimal
        Property InventoryProductScoreLifetime() As Decimal
        Property InventoryProductScoreFytd() As Decimal
        Property GiftScoreLifetime() As Decimal
        Property GiftScoreFytd() As Decimal
        Property PledgeScoreLifetime() As Decimal
        Property PledgeScoreFytd() As Decimal
        Property SubscriptionsScoreLifetime() As Decimal
        Property SubscriptionsScoreFytd() As Decimal
        Property ExhibitsScoreLifetime() As Decimal
        Property ExhibitsScoreFytd() As Decimal
        Property AdvertisingScoreLifetime() As Decimal
        Property AdvertisingScoreFytd() As Decimal
        ''' <summary>
        ''' Othertransactions keeps a lowercase t here too; because names ignore case, other casings
        ''' in caller code still resolve to it.
        ''' </summary>
        Property OthertransactionsScoreLifetime() As Decimal
        Property OthertransactionsScoreFytd() As Decimal
        Property SponsorshipsScoreLifetime() As Decimal
        Property SponsorshipsScoreFytd() As Decimal
        Property CommitteeScoreLifetime() As Decimal
        Property CommitteeScoreFytd() As Decimal
        Property MembershipScoreLifetime() As Decimal
        Property MembershipScoreFytd() As Decimal
        Property AbstractAuthoredScoreLifetime() As Decimal
        Property AbstractAuthoredScoreFytd() As Decimal
        Property AbstractReviewedScoreLifetime() As Decimal
        Property AbstractReviewedScoreFytd() As Decimal
        Property VolunteerJobAssignmentScoreLifetime() As Decimal
        Property VolunteerJobAssignmentScoreFytd() As Decimal
        Property AwardNomineeScoreLifetime() As Decimal
        Property AwardNomineeScoreFytd() As Decimal
        Property AwardNominationSubmittedScoreLifetime() As Decimal
        Property AwardNominationSubmittedScoreFytd() As Decimal
        Property AwardReviewedScoreLifetime() As Decimal
        Property AwardReviewedScoreFytd() As Decimal

        ''' <summary>
        ''' Of the audit members, only AddedOn and ChangedOn appear, and both are read-only, as in
        ''' ICustomerScoreInfo.
        ''' </summary>
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedOn() As Date

        ''' <summary>
        ''' Membership dues, certification and the three social scores keep strict
        ''' Lifetime-then-Fytd order here, unlike the mixed order of the same areas in
        ''' ICustomerScoreInfo.
        ''' </summary>
        Property MembershipDuesScoreLifetime() As Decimal
        Property MembershipDuesScoreFytd() As Decimal
        Property CertificationScoreLifetime() As Decimal
        Property CertificationScoreFytd() As Decimal
        Property SocialCommunityScoreLifetime() As Decimal
        Property SocialCommunityScoreFytd() As Decimal
        Property SocialCommunityContributorScoreLifetime() As Decimal
        Property SocialCommunityContributorScoreFytd() As Decimal
        Property SocialInfluencerScoreLifetime() As Decimal
        Property SocialInfluencerScoreFytd() As Decimal


        ''' <summary>
        ''' All Display members from here on are ReadOnly, so assigning a raw score above gives no
        ''' way to set its Display value through this interface. In each area, the Fytd Display is
        ''' declared before the Lifetime Display.
        ''' </summary>
        ReadOnly Property AbstractAuthoredScoreFytdDisplay() As Decimal
        ReadOnly Property AbstractAuthoredScoreLifetimeDisplay() As Decimal
        ReadOnly Property AbstractReviewedScoreFytdDisplay() As Decimal
        ReadOnly Property AbstractReviewedScoreLifetimeDisplay() As Decimal
        ReadOnly Property AdvertisingScoreFytdDisplay() As Decimal
        ReadOnly Property AdvertisingScoreLifetimeDisplay() As Decimal
        ReadOnly Property AwardNominationSubmittedScoreFytdDisplay() As Decimal
        ReadOnly Property AwardNominationSubmittedScoreLifetimeDisplay() As Decimal
        ReadOnly Property AwardNomineeScoreFytdDisplay() As Decimal
        ReadOnly Property AwardNomineeScoreLifetimeDisplay() As Decimal
        ReadOnly Property AwardReviewedScoreFytdDisplay() As Decimal
        ReadOnly Property AwardReviewedScoreLifetimeDisplay() As Decimal
        ReadOnly Property CertificationScoreFytdDisplay() As Decimal
        ReadOnly Property CertificationScoreLifetimeDisplay() As Decimal
        ReadOnly Property CommitteeScoreFytdDisplay() As Decimal
        ReadOnly Property CommitteeScoreLifetimeDisplay() As Decimal
        ReadOnly Property ExhibitsScoreFytdDisplay() As Decimal
        ReadOnly Property ExhibitsScoreLifetimeDisplay() As Decimal
        ReadOnly Property GiftScoreFytdDisplay() As Decimal
        ReadOnly Property GiftScoreLifetimeDisplay() As Decimal
        ReadOnly Property InventoryProductScoreFytdDisplay() As Decimal
        ReadOnly Property InventoryProductScoreLifetimeDisplay() As Decimal
        ''' <summary>
        ''' Unlike ICustomerScoreInfo, both meeting Display members sit inside this block.
        ''' </summary>
        ReadOnly Property MeetingScoreFytdDisplay() As Decimal
        ReadOnly Property MeetingScoreLifetimeDisplay() As Decimal
        ReadOnly Property MembershipDuesScoreFytdDisplay() As Decimal
        ReadOnly Property MembershipDuesScoreLifetimeDisplay() As Decimal
        ReadOnly Property MembershipScoreFytdDisplay() As Decimal
        ReadOnly Property MembershipScoreLifetimeDisplay() As Decimal
        ReadOnly Property OthertransactionsScoreFytdDisplay() As Decimal
        ReadOnly Property OthertransactionsScoreLifetimeDisplay() As Decimal
        ReadOnly Property PledgeScoreFytdDisplay() As Decimal
        ReadOnly Property PledgeScoreLifetimeDisplay() As Decimal
        ReadOnly Property SocialCommunityContributorScoreFytdDisplay() As Decimal
        ReadOnly Property SocialCommunityContributorScoreLifetimeDisplay() As Decimal
        ReadOnly Property SocialCommunityScoreFytdDisplay() As Decimal
        ReadOnly Property SocialCommunityScoreLifetimeDisplay() As Decimal
        ReadOnly Property SocialInfluencerScoreFytdDisplay() As Decimal
        ReadOnly Property SocialInfluencerScoreLifetimeDisplay() As Decimal
        ReadOnly Property SponsorshipsScoreFytdDisplay() As Decimal
        ReadOnly Property SponsorshipsScoreLifetimeDisplay() As Decimal
        ReadOnly Property SubscriptionsScoreFytdDisplay() As Decimal

        ReadOnly Property SubscriptionsScoreLifetimeDisplay() As Decimal
        ReadOnly Property VolunteerJobAssignmentScoreFytdDisplay() As Decimal
        ReadOnly Property VolunteerJobAssignmentScoreLifetimeDisplay() As Decimal
        ''' <summary>
        ''' The totals are ReadOnly even though the area scores are writable. They use FYTD casing,
        ''' and since names ignore case, caller code that reads TotalInvolvementFytd compiles
        ''' against both score interfaces.
        ''' </summary>
        ReadOnly Property TotalInvolvementLifetime() As Decimal
        ReadOnly Property TotalInvolvementFYTD() As Decimal
        ReadOnly Property TotalTransactionLifetime() As Decimal
        ReadOnly Property TotalTransactionFYTD() As Decimal
        ReadOnly Property TotalSocialLifetime() As Decimal
        ReadOnly Property TotalSocialFYTD() As Decimal
        ReadOnly Property TotalScoreLifetime() As Decimal
        ReadOnly Property TotalScoreFYTD() As Decimal

        ''' <summary>
        ''' Each total has a read-only Display counterpart, and the overall score's pair follows
        ''' after a blank line.
        ''' </summary>
        ReadOnly Property TotalInvolvementLifetimeDisplay() As Decimal
        ReadOnly Property TotalInvolvementFYTDDisplay() As Decimal
        ReadOnly Property TotalTransactionLifetimeDisplay() As Decimal
        ReadOnly Property TotalTransactionFYTDDisplay() As Decimal
        ReadOnly Property TotalSocialLifetimeDisplay() As Decimal
        ReadOnly Property TotalSocialFYTDDisplay() As Decimal

        ReadOnly Property TotalScoreLifetimeDisplay() As Decimal
        ReadOnly Property TotalScoreFYTDDisplay() As Decimal

        ''' <summary>
        ''' It is an Integer, the type ICustomerScoreRollupInfoList.Fill takes, and it is ReadOnly,
        ''' so it cannot be set through this interface even on a new row.
        ''' </summary>
        ReadOnly Property CustomerScoreRollupInfoId() As Integer

        ''' <summary>
        ''' Unlike the other raw area scores on this interface, the meeting attendance scores are
        ''' ReadOnly, so they cannot be assigned like the rest.
        ''' </summary>
        ReadOnly Property MeetingAttendanceScoreFytd() As Decimal
        ReadOnly Property MeetingAttendanceScoreLifetime() As Decimal
        ReadOnly Property MeetingAttendanceScoreFytdDisplay() As Decimal
        ReadOnly Property MeetingAttendanceScoreLifetimeDisplay() As Decimal

    End Interface
End Namespace
