' Contract for a fundraising campaign record. It has editable data fields, read-only audit stamps,
' and read-only navigation to child collections: sub-campaigns, appeals, recognitions, planned
' givings, proposals, mail masters, products and order lines. It also reaches the parent campaign,
' the recognition structure and the tribute customers. Codes appear twice, as an ICode and as a
' string, so callers can work with either form. ParentCampaign holds only a campaign key, while
' ParentCampaignInfo returns the campaign object, and FundRaisingCampaigns returns a collection of
' this same type, so campaigns can nest. CreateGiftProduct is the one operation and returns a
' String.
Option Strict Off

Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MarketingInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.OrderInfo

Namespace FundRaisingInfo
  Public Interface IFundRaisingCampaign
    Inherits IBusinessObject

    '****************************************************************************************
    'Data Properties
    '****************************************************************************************
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property Campaign() As String
    Property Description() As String
    ''' <summary>
    ''' ActiveFlag has no setter, so callers of this interface can read it but never assign it; the
    ''' same holds for DateRestrictedFlag, unlike the settable BeginDate and EndDate.
    ''' </summary>
    ReadOnly Property ActiveFlag() As Boolean
    Property CampaignClassCode() As ICode
    Property CampaignClassCodeString() As String
    ReadOnly Property DateRestrictedFlag() As Boolean
    Property BeginDate() As Date
    Property EndDate() As Date
    Property GoalAmount() As Decimal
    Property ParentCampaign() As String

    ''' <summary>
    ''' The audit stamps and ConcurrencyId are getter-only, so nothing written through this
    ''' interface can change them.
    ''' </summary>
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    '****************************************************************************************
    'Linkage to children business objects
    '****************************************************************************************
    ReadOnly Property FundRaisingCampaigns() As IFundRaisingCampaigns
	ReadOnly Property Appeals() As IFundRaisingAppeals
    ReadOnly Property CustomerRecognitions() As IFundRaisingCustomerRecognitions
    ReadOnly Property PlannedGivings() As IFundRaisingPlannedGivings
    ReadOnly Property Proposals() As IFundRaisingProposals
    ReadOnly Property MarketingMailMasters() As IMarketingMailMasters
    ReadOnly Property Products() As IProducts
    ReadOnly Property OrderLines() As IOrderDetails

    '****************************************************************************************
    'Linkage to parent business objects
    '****************************************************************************************
    ReadOnly Property ParentCampaignInfo() As IFundRaisingCampaign
    ''' <summary>
    ''' Returns the recognition structure object, while the RecognitionStructure code below holds
    ''' its key in both ICode and string forms.
    ''' </summary>
    ReadOnly Property RecognitionStructureInfo() As IFundRaisingRecognitionStructure

    '****************************************************************************************
    'Linkage to code objects (if none, then do not pattern with associated entity methods)
    '****************************************************************************************
    Property RecognitionStructure() As ICode
    Property RecognitionStructureString() As String
    Property TributeTypeCode() As ICode
    Property TributeTypeCodeString() As String

    ''' <summary>
    ''' Customers are keyed by a String master id plus an Integer sub id, the composite key used
    ''' throughout this namespace. InTributeToCustomerInfo and TributePrimaryContactCustomerInfo
    ''' below return the matching ICustomer objects.
    ''' </summary>
    Property InTributeToDescription() As String
    Property InTributeToMasterCustomer() As String
    Property InTributeToSubCustomer() As Integer
    Property TributePrimaryContactMasterCustomer() As String
    Property TributePrimaryContactSubCustomer() As Integer
    ''' <summary>
    ''' The tribute contact's address is identified by a Long id plus an address type code, and
    ''' TributePrimaryContactAddressInfo returns the address detail object.
    ''' </summary>
    Property TributePrimaryContactAddressId() As Long
    Property TributePrimaryContactAddressTypeCode() As ICode
    Property TributePrimaryContactAddressTypeCodeString() As String
    '****************************************************************************************
    'Linkage to related associated business objects
    '****************************************************************************************
    ReadOnly Property InTributeToCustomerInfo() As ICustomer
    ReadOnly Property TributePrimaryContactCustomerInfo() As ICustomer
    ReadOnly Property TributePrimaryContactAddressInfo() As ICustomerAddressDetail
    ''' <summary>
    ''' Each default acknowledgement setting (soft and hard credit letters, salutation, signor) is
    ''' declared as a settable ICode property with a separately settable String twin.
    ''' </summary>
    Property DefaultSoftCreditAckStandardLetterId() As ICode
    Property DefaultSoftCreditAckStandardLetterIdString() As String
    Property DefaultHardCreditAckStandardLetterId() As ICode
    Property DefaultHardCreditAckStandardLetterIdString() As String
    Property DefaultSalutationCode() As ICode
    Property DefaultSalutationCodeString() As String
    Property DefaultAckLetterSignorCode() As ICode
    Property DefaultAckLetterSignorCodeString() As String

    '****************************************************************************************
    'Gift Product Methods
    '****************************************************************************************
   Function CreateGiftProduct(ByVal ProductCode As String, ByVal Description As String, ByVal GiftType As String, ByVal AvailableDate As Date, ByVal Amount As Decimal, ByVal Fund As String, ByVal CreateMatchingGift As Boolean) As String

  End Interface
End Namespace
