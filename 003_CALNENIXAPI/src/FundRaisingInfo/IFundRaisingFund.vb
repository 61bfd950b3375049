Imports System.Collections.Generic


Namespace FundRaisingInfo


''' <summary>
''' A fund has no numeric ID. It is identified by OrganizationId, OrganizationUnitId and the Fund
''' string together, the same three values that IFundRaisingFunds.Fill takes. ActiveFlag is
''' read-only. AccountDefaults returns a single IFundRaisingFundProductAccountDefault, not a
''' collection. CreateGiftProduct returns a String and takes separate exclusive flags for campaign
''' and appeal.
''' </summary>
Public Interface IFundRaisingFund
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "


    ''' <summary>
    ''' Gets the owner organization ID.
    ''' </summary>
    Property OrganizationId As String


    ''' <summary>
    ''' Gets the owner organization unit ID.
    ''' </summary>
    Property OrganizationUnitId As String

    ''' <summary>
    ''' Gets or sets the fund name.
    ''' </summary>
    Property Fund As String


    ''' <summary>
    ''' Gets or sets the fund description.
    ''' </summary>
    Property Description As String


    ''' <summary>
    ''' Gets a value indicating whether this item is active.
    ''' </summary>
    ReadOnly Property ActiveFlag As Boolean


    ''' <summary>
    ''' Gets or sets the fund class code.
    ''' </summary>
    ''' <remarks>Possible values are:
    ''' <list type="bullet">
    '''<item>FNDA Agency Specific</item>
    '''<item>FNED Education</item>
    '''<item>FNGF General fund</item>
    '''</list>
    ''' </remarks>
    Property FundClassCode As Core.ICode


    ''' <summary>
    ''' Gets or sets the fund class code as a string.
    ''' </summary>
    Property FundClassCodeString As String


    ''' <summary>
    ''' Gets or sets a value indicating whether the date is restricted.
    ''' </summary>
    Property DateRestrictedFlag As Boolean


    ''' <summary>
    ''' Gets or sets the starting date of this fund.
    ''' </summary>
    ''' <remarks>Only applicable if DateRestrictedFlag is true.</remarks>
    Property BeginDate As Date


    ''' <summary>
    ''' Gets or sets the ending date of this fund.
    ''' </summary>
    ''' <remarks>Only applicable if DateRestrictedFlag is true.</remarks>
    Property EndDate As Date


    ''' <summary>
    ''' Gets or sets a value indicating whether or not this item is restricted. 
    ''' </summary>
    Property RestrictedFlag As Boolean


    ''' <summary>
    ''' Gets or sets information about restriction.
    ''' </summary>
    Property Restriction As String


    ''' <summary>
    ''' Gets or sets the fund goal amount.
    ''' </summary>
    Property GoalAmount As Decimal


    ''' <summary>
    ''' Gets or sets the user ID (or similar) that represents who added this record.
    ''' </summary>
    ReadOnly Property AddedBy As String


    ''' <summary>
    ''' Gets or sets the timestamp for when this record was added.
    ''' </summary>
    ReadOnly Property AddedOn As DateTime


    ''' <summary>
    ''' Gets or sets the user ID (or similar) that represents who most recently changed this
    ''' record.
    ''' </summary>
    ReadOnly Property ChangedBy As String


    ''' <summary>
    ''' Gets or sets the timestamp for when this record was most recently changed.
    ''' </summary>
    ReadOnly Property ChangedOn As DateTime


    ''' <summary>
    ''' Gets or sets the value used to determine if the object on the client is out-of-date with
    ''' persisted data.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long

    ''' <summary>
    ''' Gets the collection of FundRaisingCustomerRecognition linked to this Fund.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property CustomerRecognitions() As IFundRaisingCustomerRecognitions

    ''' <summary>
    ''' Gets the collection of FundRaisingPlannedGivings linked to this Fund.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property PlannedGivings() As IFundRaisingPlannedGivings


    ''' <summary>
    ''' Gets the collection of FundRaisingProposals linked to this Fund.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property Proposals() As IFundRaisingProposals

    ''' <summary>
    ''' Gets the collection of MarketingMailMasters linked to this Fund.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property MarketingMailMasters() As MarketingInfo.IMarketingMailMasters

    ''' <summary>
    ''' Gets the collection of Products linked to this Fund.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property Products() As ProductInfo.IProducts

    ''' <summary>
    ''' Read-only detail object for the recognition structure, apart from the settable
    ''' RecognitionStructure code.
    ''' </summary>
    ReadOnly Property RecognitionStructureInfo As IFundRaisingRecognitionStructure
    ''' <summary>
    ''' Gets or sets the recognition structure for the fund
    ''' </summary>
    Property RecognitionStructure As CALNENIX.API.Core.ICode
    ''' <summary>
    ''' String form of RecognitionStructure.
    ''' </summary>
    Property RecognitionStructureString As String
    ''' <summary>
    ''' The tribute type is settable as an ICode and as a String.
    ''' </summary>
    Property TributeTypeCode As CALNENIX.API.Core.ICode
    ''' <summary>
    ''' String form of TributeTypeCode.
    ''' </summary>
    Property TributeTypeCodeString As String
    ''' <summary>
    ''' The tribute honoree is named by a free-text description and also by a master and sub
    ''' customer ID pair.
    ''' </summary>
    Property InTributeToDescription As String
    ''' <summary>
    ''' Master half of the honoree customer ID; it pairs with InTributeToSubCustomer.
    ''' </summary>
    Property InTributeToMasterCustomer As String
    ''' <summary>
    ''' Sub half of the honoree customer ID.
    ''' </summary>
    Property InTributeToSubCustomer As Integer
    ''' <summary>
    ''' The primary contact is named by a master and sub customer ID pair, apart from the honoree.
    ''' </summary>
    Property TributePrimaryContactMasterCustomer As String
    ''' <summary>
    ''' Sub half of the primary contact customer ID.
    ''' </summary>
    Property TributePrimaryContactSubCustomer As Integer
    ''' <summary>
    ''' Address ID is a Long and comes with its own address type code pair.
    ''' </summary>
    Property TributePrimaryContactAddressId As Long
    ''' <summary>
    ''' Address type as an ICode.
    ''' </summary>
    Property TributePrimaryContactAddressTypeCode As CALNENIX.API.Core.ICode
    ''' <summary>
    ''' String form of TributePrimaryContactAddressTypeCode.
    ''' </summary>
    Property TributePrimaryContactAddressTypeCodeString As String

    ''' <summary>
    ''' Gets the default Account Defaults for the Fund.
    ''' </summary>
    ''' <remarks>Read-only.</remarks>
    ReadOnly Property AccountDefaults() As IFundRaisingFundProductAccountDefault

    ''' <summary>
    ''' Read-only customer detail for the honoree.
    ''' </summary>
    ReadOnly Property InTributeToCustomerInfo As CustomerInfo.ICustomer
    ''' <summary>
    ''' Read-only customer detail for the primary contact.
    ''' </summary>
    ReadOnly Property TributePrimaryContactCustomerInfo As CustomerInfo.ICustomer
    ''' <summary>
    ''' Read-only address detail for the primary contact address.
    ''' </summary>
    ReadOnly Property TributePrimaryContactAddressInfo As CustomerInfo.ICustomerAddressDetail
	''' <summary>
	''' Property of Default Standard letter to be print for the record type Soft Credit
	''' </summary>
	Property DefaultSoftCreditAckStandardLetterId As CALNENIX.API.Core.ICode
    ''' <summary>
    ''' String form of the soft credit letter code.
    ''' </summary>
    Property DefaultSoftCreditAckStandardLetterIdString As String
	''' <summary>
	''' Property of Default Standard letter to be print for the record type Hard Credit
	''' </summary>
	Property DefaultHardCreditAckStandardLetterId As CALNENIX.API.Core.ICode
    ''' <summary>
    ''' String form of the hard credit letter code.
    ''' </summary>
    Property DefaultHardCreditAckStandardLetterIdString As String
    ''' <summary>
    ''' Default salutation, held as an ICode and a String.
    ''' </summary>
    Property DefaultSalutationCode As Core.ICode
    ''' <summary>
    ''' String form of DefaultSalutationCode.
    ''' </summary>
    Property DefaultSalutationCodeString As String
    ''' <summary>
    ''' Default acknowledgement letter signor, held as an ICode and a String.
    ''' </summary>
    Property DefaultAckLetterSignorCode As CALNENIX.API.Core.ICode
    ''' <summary>
    ''' String form of DefaultAckLetterSignorCode.
    ''' </summary>
    Property DefaultAckLetterSignorCodeString As String
	''' <summary>
	''' Passes values to SP for Creating Gift Product with given parameters in Order module.
	''' </summary>
	Function CreateGiftProduct(ProductCode As String, Description As String, GiftType As String, AvailableDate As Date,
					Amount As Decimal, Campaign As String, CampaignExclusiveFlag As Boolean, Appeal As String,
					AppealExclusiveFlag As Boolean, CreateMatchingGift As Boolean) As String
#End Region
End Interface
End Namespace
