' Exposes one customer's involvement scores as read-only Decimal values. Each activity area
' (meetings, products, gifts, pledges, subscriptions, exhibits, advertising, sponsorships,
' committees, membership, abstracts, volunteering, awards, certification, social and meeting
' attendance) has a Lifetime and an Fytd figure, and each figure has a matching Display member.
' Total groups follow for involvement, transaction, social and the overall score. Every member is
' ReadOnly, so none of this data can be set through this interface. ICustomerScoreRollupInfo has
' the same shape but makes most raw scores writable.
Imports CALNENIX.API.Core


Namespace CustomerInfo
    ''' <summary>
    ''' Like the other customer records it inherits IBusinessObject, but it declares only the
    ''' AddedOn and ChangedOn dates, with no AddedBy, ChangedBy or ConcurrencyId.
    ''' </summary>
    Public Interface ICustomerScoreInfo
        Inherits IBusinessObject

        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As String
        ''' <summary>
        ''' The raw score pairs start here. Each area has a Lifetime member followed by an Fytd
        ''' member, and all are Decimal, so fractional scores are held in base ten without binary
        ''' rounding.
        ''' </summary>
        ReadOnly Property MeetingScoreLifetime() As Decimal
        ReadOnly Property MeetingScoreFytd() As Decimal
        ReadOnly Property InventoryProductScoreLifetime() As Decimal
        ReadOnly Property InventoryProductScoreFytd() As Decimal
        ReadOnly Property GiftScoreLifetime() As Decimal
        ReadOnly Property GiftScoreFytd() As Decimal
        ReadOnly Property PledgeScoreLifetime() As Decimal
        ReadOnly Property PledgeScoreFytd() As Decimal
        ReadOnly Property SubscriptionsScoreLifetime() As Decimal
        ReadOnly Property SubscriptionsScoreFytd() As Decimal
        ReadOnly Property ExhibitsScoreLifetime() As Decimal
        ReadOnly Property ExhibitsScoreFytd() As Decimal
        ReadOnly Property AdvertisingScoreLifetime() As Decimal
        ReadOnly Property AdvertisingScoreFytd() As Decimal
        ''' <summary>
        ''' Othertransactions keeps a lowercase t. Visual Basic names ignore case, so a caller
        ''' writing OtherTransactionsScoreFytd still reaches this member.
        ''' </summary>
        ReadOnly Property OthertransactionsScoreLifetime() As Decimal
        ReadOnly Property OthertransactionsScoreFytd() As Decimal
        ReadOnly Property SponsorshipsScoreLifetime() As Decimal
        ReadOnly Property SponsorshipsScoreFytd() As Decimal
        ReadOnly Property CommitteeScoreLifetime() As Decimal
        ReadOnly Property CommitteeScoreFytd() As Decimal
        ReadOnly Property MembershipScoreLifetime() As Decimal
        ReadOnly Property MembershipScoreFytd() As Decimal
        ''' <summary>
        ''' The abstract and award areas are split into several pairs: authored and reviewed for
        ''' abstracts, and nominee, nomination submitted and reviewed for awards.
        ''' </summary>
        ReadOnly Property AbstractAuthoredScoreLifetime() As Decimal
        ReadOnly Property AbstractAuthoredScoreFytd() As Decimal
        ReadOnly Property AbstractReviewedScoreLifetime() As Decimal
        ReadOnly Property AbstractReviewedScoreFytd() As Decimal
        ReadOnly Property VolunteerJobAssignmentScoreLifetime() As Decimal
        ReadOnly Property VolunteerJobAssignmentScoreFytd() As Decimal
        ReadOnly Property AwardNomineeScoreLifetime() As Decimal
        ReadOnly Property AwardNomineeScoreFytd() As Decimal
        ReadOnly Property AwardNominationSubmittedScoreLifetime() As Decimal
        ReadOnly Property AwardNominationSubmittedScoreFytd() As Decimal
        ReadOnly Property AwardReviewedScoreLifetime() As Decimal
        ReadOnly Property AwardReviewedScoreFytd() As Decimal
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedOn() As Date


        ''' <summary>
        ''' A second group of areas (membership dues, certification and the three social scores)
        ''' uses the same pairing but not the same order. Some Fytd members here come before their
        ''' Lifetime partners, so code that walks members by position must not assume strict
        ''' alternation.
        ''' </summary>
        ReadOnly Property MembershipDuesScoreLifetime() As Decimal
        ReadOnly Property MembershipDuesScoreFytd() As Decimal
        ReadOnly Property SocialCommunityScoreFytd() As Decimal
        ReadOnly Property SocialCommunityContributorScoreFytd() As Decimal
        ReadOnly Property SocialInfluencerScoreFytd() As Decimal
        ReadOnly Property CertificationScoreLifetime() As Decimal
        ReadOnly Property CertificationScoreFytd() As Decimal
        ReadOnly Property SocialCommunityScoreLifetime() As Decimal
        ReadOnly Property SocialCommunityContributorScoreLifetime() As Decimal
        ReadOnly Property SocialInfluencerScoreLifetime() As Decimal


        ''' <summary>
        ''' Display members repeat each raw score name with a Display suffix and the same Decimal
        ''' type. Nothing declared here ties their values to the raw scores.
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
        ''' MeetingScoreLifetimeDisplay sits in this block, while its Fytd partner is declared after
        ''' it, next to the totals.
        ''' </summary>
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

        ReadOnly Property MeetingScoreFytdDisplay() As Decimal
        ''' <summary>
        ''' The involvement, transaction and social totals are read as their own members for both
        ''' periods. Because names ignore case, TotalInvolvementFytd may also be written
        ''' TotalInvolvementFYTD in caller code.
        ''' </summary>
        ReadOnly Property TotalInvolvementLifetime() As Decimal
        ReadOnly Property TotalInvolvementFytd() As Decimal
        ReadOnly Property TotalTransactionLifetime() As Decimal
        ReadOnly Property TotalTransactionFYTD() As Decimal
        ReadOnly Property TotalSocialLifetime() As Decimal
        ReadOnly Property TotalSocialFYTD() As Decimal

        ''' <summary>
        ''' The overall score for each period is declared apart from the three group totals above.
        ''' </summary>
        ReadOnly Property TotalScoreLifetime() As Decimal
        ReadOnly Property TotalScoreFYTD() As Decimal

        ''' <summary>
        ''' Each total has a read-only Decimal Display counterpart, and the overall score's pair
        ''' follows after a blank line.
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
        ''' CustomerScoreInfoId is an Integer, the type ICustomerScoreInfoList.Fill takes, whereas
        ''' the relationship, document, role and sales-assignment ids are Long.
        ''' </summary>
        ReadOnly Property CustomerScoreInfoId() As Integer


        ''' <summary>
        ''' The meeting attendance scores are declared last, with Fytd before Lifetime and their
        ''' Display members after them.
        ''' </summary>
        ReadOnly Property MeetingAttendanceScoreFytd() As Decimal
        ReadOnly Property MeetingAttendanceScoreLifetime() As Decimal

        ReadOnly Property MeetingAttendanceScoreFytdDisplay() As Decimal
        ReadOnly Property MeetingAttendanceScoreLifetimeDisplay() As Decimal
    End Interface
End Namespace
