Namespace FundRaisingInfo
''' <summary>
''' Recognitions are keyed by FundRaisingHouseholdRecognitionId and belong to one household through
''' CustomerHouseholdId. Recognition structure, customer type and recognition level are each held as
''' an ICode and as a String. Campaign and Fund are String keys whose detail comes read-only through
''' CampaignInfo and FundInfo, and the structure detail comes through RecognitionStructureInfo.
''' DonationAmount is a Decimal. Audit fields and ConcurrencyId are read-only.
''' </summary>
Public Interface IFundRaisingHouseholdRecognition
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    '''Gets the recognition ID. 
    ''' </summary>
    Property FundRaisingHouseholdRecognitionId As Long

    ''' <summary>
    '''Gets or sets the owner organization ID. 
    ''' </summary>
    Property OrganizationId As String

    ''' <summary>
    '''Gets or sets the owner organization unit ID. 
    ''' </summary>
    Property OrganizationUnitId As String

    ''' <summary>
    ''' Gets or sets the recognition structure.
    ''' </summary>
    Property RecognitionStructure As Core.ICode

    ''' <summary>
    ''' Gets or sets the recognition structure as a string.
    ''' </summary>
    Property RecognitionStructureString As String

    ''' <summary>
    ''' Gets or sets the recognition codes that can be linked to the recipient's
    ''' type of customer i.e. recipient['individual','corporate','foundation,'Agency']
    ''' </summary>
    Property CustomerTypeCode As Core.ICode
    ''' <summary>
    ''' Gets or sets the recognition type codes in string format.
    ''' </summary>
    Property CustomerTypeCodeString As String

    ''' <summary>
    ''' Gets or sets the recognition level codes that each define a level within the
    '''recognition structure i.e. level 1, level 2, level 3.
    ''' </summary>
    Property RecognitionLevelCode As Core.ICode

    ''' <summary>
    ''' Gets or sets the recognition level codes in string format.
    ''' </summary>
    Property RecognitionLevelCodeString As String

    ''' <summary>
    ''' Gets the customer household Id.
    ''' </summary>
    Property CustomerHouseholdId As String

    ''' <summary>
    ''' Gets or sets the campaign ID as of the recognition.
    ''' </summary>
    Property Campaign As String

    ''' <summary>
    ''' Gets or sets the fund ID as of the recognition.
    ''' </summary>
    Property Fund As String

    ''' <summary>
    ''' Gets the donation amount qualifying for the recognition.
    ''' </summary>
    Property DonationAmount As Decimal

    ''' <summary>
    ''' Gets or sets the award recognition date.
    ''' </summary>
    Property AwardDate As Date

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
    ''' Gets the extended detail for the campaign.
    ''' </summary>
    ReadOnly Property CampaignInfo As IFundRaisingCampaign

    ''' <summary>
    ''' Gets the extended detail for the fund.
    ''' </summary>
    ReadOnly Property FundInfo As IFundRaisingFund

    ''' <summary>
    ''' Gets the extended detail for the recognition structure.
    ''' </summary>
    ReadOnly Property RecognitionStructureInfo As IFundRaisingRecognitionStructure

#End Region

End Interface
End Namespace
