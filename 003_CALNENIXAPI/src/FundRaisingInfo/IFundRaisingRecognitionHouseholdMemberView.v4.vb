' Declares a read-only view that joins a household member, given by member id, household id and
' last-first name, with one customer recognition. The recognition side carries its id,
' organization and unit, and structure, customer type and level, each as an ICode plus a String.
' It also holds the recognized customer's ids, campaign, fund, donation amount, award date and
' audit fields.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


  Public Interface IFundRaisingRecognitionHouseholdMemberView
    Inherits IBusinessObject

    ReadOnly Property CustomerHouseholdMemberId As Long
    ReadOnly Property CustomerHouseholdId As String


    ReadOnly Property LastFirstName As String


    ReadOnly Property CustomerRecognitionId As Long
    ReadOnly Property OrganizationId As String
    ReadOnly Property OrganizationUnitId As String
    ReadOnly Property RecognitionStructure As ICode
    ReadOnly Property RecognitionStructureString As String
    ReadOnly Property CustomerTypeCode As ICode
    ReadOnly Property CustomerTypeCodeString As String
    ReadOnly Property RecognitionLevelCode As ICode
    ReadOnly Property RecognitionLevelCodeString As String
    ReadOnly Property MasterCustomerId As String
    ReadOnly Property SubCustomerId As Integer
    ReadOnly Property Campaign As String
    ReadOnly Property Fund As String
    ReadOnly Property DonationAmount As Decimal
    ReadOnly Property AwardDate As DateTime
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ''' <summary>
    ''' Campaign and Fund above are strings. CampaignInfo, FundInfo and RecognitionStructureInfo
    ''' expose the matching records as typed interfaces.
    ''' </summary>
    ReadOnly Property CampaignInfo As IFundRaisingCampaign
    ReadOnly Property FundInfo As IFundRaisingFund
    ReadOnly Property RecognitionStructureInfo As IFundRaisingRecognitionStructure

  End Interface

End Namespace
