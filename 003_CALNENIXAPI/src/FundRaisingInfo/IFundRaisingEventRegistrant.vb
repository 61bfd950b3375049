' Declares the contract for one event registrant: its identity and team placement, flags, contact
' and shirt details, and goal and received amounts. Read-only links reach the customer, team,
' event detail, prizes, transactions and relationships. Methods act on the registrant directly,
' for example creating an employer relationship, assigning a team, deleting the walker, validating
' a move and creating a receipt. The Move-prefixed settable properties sit beside
' ValidateBeforeMove here and MoveWalker on the registrants collection.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRegistrant
        Inherits IBusinessObject

#Region " Properties "
        Property FundRaisingEventRegistrantId() As Long
        Property FundRaisingEventDetailId() As Long
        Property MasterCustomerId() As String
        ''' <summary>
        ''' The customer key is a pair of a String master id and an Integer sub id. The same pair
        ''' shape recurs for employer and linked customers below.
        ''' </summary>
        Property SubCustomerId() As Integer
        Property FundRaisingEventTeamId() As Long
        Property TeamCaptainFlag() As Boolean
        Property TeamLeadFlag() As Boolean
        Property QualifiedFlag() As Boolean
        Property WaiverFlag() As Boolean
        ''' <summary>
        ''' WaiverDate is a Date value type, so assigning Nothing stores the type's default instead
        ''' of a null. WaiverFlag is a separate Boolean beside it.
        ''' </summary>
        Property WaiverDate() As Date
        Property CheckedInFlag() As Boolean
        Property BidNumber() As Long
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' The employer is passed as the same String and Integer key pair, and the Boolean result
        ''' is the only outcome a caller sees.
        ''' </summary>
        Function CreateEmployerRelationship(ByVal EmployerMasterCustomerID As String, ByVal EmployerSubCustomerID As Integer) As Boolean
        Function AssignTeamToEvent(ByVal TeamID As Long) As Boolean
        Property IsTeamWalker() As Boolean
        ReadOnly Property CustomerDemographics As ICustomerDemographics
        Property City  As String
        Property State As String
        Property PostalCode As String
        Property Address1 As String
        Property Address2 As String
        Property IndividualWalker As Boolean
        ReadOnly Property FundEventWalkTeam As IFundRaisingEventTeam
        Property CompanyName As String
        Property TeamCaptainName As String
        Property RegisteredAsCode As ICode
        Property RegisteredAsCodeString As String
        Property TeamCaptainRegistrantId As Long
        Property ShirtSizeCode As ICode
        Property ShirtSizeCodeString As String
        ReadOnly Property RegistrantCustomerInfo As ICustomer
        ReadOnly Property PrizeAwards As IFundRaisingEventPrizeAwards
        Property PrimaryEmployerName As String
        ''' <summary>
        ''' Returns the same interface type, so one registrant can point to another acting as its
        ''' captain. TeamCaptainRegistrantId holds a settable Long id alongside it.
        ''' </summary>
        ReadOnly Property RegistrantTeamCaptain As IFundRaisingEventRegistrant
        ReadOnly Property EventName As String
        ReadOnly Property FundEventDetail As IFundRaisingEventDetail
        Property GoalAmount As Decimal
        ReadOnly Property EventTeamLinkInfo As IFundRaisingEventTeamLink
        Property RegistrationDate As Date
        ReadOnly Property AddressTypeCodeList As ICodeList
        Property AddressTypeCode As String
        Property RegistrantStatusCode As ICode
        Property RegistrantStatusCodeString As String
        ReadOnly Property IsActive As Boolean
        Property TransferToRegistrantID As Long
        Property MoveTeamId As Long
        Property IsAmountDistributedByTeam As Boolean
        Property CreditAmount As Decimal
        Property MoveFndEventDetailID As Long
        ReadOnly Property MoveRegisteredAsList As ICodeList
        Property MoveRegisteredAs As String
        Property MoveTeamCaptainFlag As Boolean
        Property MoveTeamNumOfWalkers As Long
        Property MoveTeamNumOfCaptains As Long
        ''' <summary>
        ''' Unlike most list properties of this interface, MoveTeamCaptainList is settable, so a
        ''' caller can replace the whole captain collection.
        ''' </summary>
        Property MoveTeamCaptainList As IFundRaisingEventRegistrants
        ReadOnly Property LeadName As String
        Property MoveWalkerGoalAmount As Decimal
        Property MoveCaptainID As Long
        Function DeleteWalker() As Boolean
        Property SelectRegistrant As Boolean
        ReadOnly Property WalkerTransactions As IFundRaisingWalkerTransactionsViewList
        ReadOnly Property QualifiedPrizeDetails As IFundRaisingEventPrizes
        ReadOnly Property NonQualifiedPrizeDetails As IFundRaisingEventPrizes
        Property CompanyMatchingGiftFlag As Boolean
        Property CompanySponsorshipInterestFlag As Boolean
        Property DisplayNameConsentFlag As Boolean
        Property DisplayDonationsOnlineFlag As Boolean
        Property DisplayDonationAmountsFlag As Boolean
        ''' <summary>
        ''' Returns a String rather than a Boolean, so its result is text, unlike DeleteWalker and
        ''' the other Boolean-returning methods.
        ''' </summary>
        Function ValidateBeforeMove() As String
        ReadOnly Property AmountReceived As Decimal
        ReadOnly Property MatchingGiftsReceived As Decimal
        ReadOnly Property TotalReceived As Decimal
        ReadOnly Property MoneyOutStanding As Decimal
        ReadOnly Property MatchingGiftsOutstanding As Decimal
        ReadOnly Property RegistrantCaptainName As String
        ReadOnly Property GoalPercentage As Decimal
        ReadOnly Property NetReceivable As Decimal
        ReadOnly Property ProductMapList As IFundRaisingEventProductMaps
        ReadOnly Property FndPrizeOptionList As ICodeList
        ReadOnly Property TotalOfflineDonationsRec As Decimal
        Property PrimaryBidNumberFlag As Boolean
        Property AvailableToWebFlag As Boolean
        Property HeadOfHouseholdFlag As Boolean
        ReadOnly Property FundEventRelationships As IFundRaisingEventRelationshipViewList
        Property RegistrantURL As String
        ReadOnly Property FundRaisingEventRegistrantDetails As IFundRaisingEventRegistrantDetails
        Property RegistrantName As String
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property RegisteredAsFormal As String
        Property RegisteredAsInformal As String
        ''' <summary>
        ''' Amounts are Decimal despite the dbl prefixes, and despite the Str prefix
        ''' StrCCIssuerNumber is an Integer and StrCCStartDate a Date. The donor sub id is a Long,
        ''' so an Integer sub id from SubCustomerId widens into it without a cast. The Boolean flags
        ''' select national revenue, national deposit, payment schedule and no-donor-info options,
        ''' and the call reports only a Boolean.
        ''' </summary>
        Function CreateReceipt(ByVal strDonorMasterCustomerId As String, ByVal lngDonorSubCustomerid As Long, ByVal StrRevenueType As String, ByVal strReceiptTypeCode As String,
                     ByVal strPaymentType As String, ByVal strDonorParty As String,
                     ByVal dblTransactionAmount As Decimal, ByVal bolNationalRevenue As Boolean, ByVal bolDepositatNational As Boolean,
                     ByVal strCCReference As String, ByVal strCCName As String, ByVal dtCCExpirationDate As Date, ByVal strCvv2Number As String,
                     ByVal StrCCIssuerNumber As Integer, ByVal StrCCStartDate As Date, ByVal strReceiptNote As String,
                     ByVal strOrderNote As String, ByVal dblPledgeAmount As Decimal, ByVal boolCreatePaymentSchedule As Boolean,
                     ByVal boolNoDonorInfo As Boolean) As Boolean

        Property BidNumberControlCode As ICode
        Property BidNumberControlCodeString As String
#End Region 'Properties

#Region " Methods "
        ''' <summary>
        ''' Adds a link by the linked customer's String and Integer key, but
        ''' RemoveLinkedRegistration below takes a registrant object. Undoing an add therefore needs
        ''' that registrant object in hand.
        ''' </summary>
        Sub AddLinkedRegistrations(ByVal LinkedRegistrantMasterCustomerID As String, ByVal LinkedRegistrantSubCustomerID As Integer)
        Sub RemoveLinkedRegistration(ByVal Registrant As IFundRaisingEventRegistrant)

#End Region 'Methods

    End Interface

End Namespace
