' Numbers thirty-nine namespace areas with explicit values 1 to 39, in declared order with no gaps
' or repeats.
Namespace Enumerations
Public Enum NamespaceEnum
    ''' <summary>
    ''' Because numbering starts at 1, no member equals 0, so an unassigned field matches none of
    ''' them; a new member needs an unused value such as 40.
    ''' </summary>
    AccountingInfo = 1
    ApplicationInfo = 2
    CallCenterInfo = 3
    CertificationInfo = 4
    CommitteeInfo = 5
    CreditCardInfo = 6
    CustomerInfo = 7
    ExhibitionInfo = 8
    FacilityInfo = 9
    FundRaisingInfo = 10
    GeneralLedgerInfo = 11
    InventoriedProductInfo = 12
    LockBoxInfo = 13
    MarketingInfo = 14
    MeetingInfo = 15
    MembershipInfo = 16
    MetaDataInfo = 17
    MiscellaneousInfo = 18
    OrderInfo = 19
    PackageInfo = 20
    ProductInfo = 21
    ReportingInfo = 22
    SecurityInfo = 23
    SpeakerInfo = 24
    SubscriptionInfo = 25
    TranscriptInfo = 26
    UnappliedReceiptInfo = 27
    WebInfo = 28
    AbstractInfo = 29
    AdvertisingInfo = 30
    RoleBasedSecurityInfo = 31
    PersonaSecurityInfo = 32
    UserDefinedInfo = 33
    VolunteerInfo = 34
    NotificationServiceInfo = 35
    DigitalContentDeliveryInfo = 36
    BusinessIntelligenceSystemInfo = 37
    SalesForceAutomationInfo = 38
    AwardInfo = 39
End Enum
End Namespace
