' Contract for a recognition awarded to a customer. It holds a Long id, organization and unit, and
' recognition structure, customer type and recognition level codes, each as ICode and string. It
' also holds the customer's master and sub ids, campaign and fund keys, a donation amount and an
' award date, plus read-only audit fields.
Option Strict Off
Imports System
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingCustomerRecognition
  Inherits CALNENIX.API.Core.IBusinessObject

  Property CustomerRecognitionId() As Long
  Property OrganizationId() As String
  Property OrganizationUnitId() As String
  Property RecognitionStructure() As ICode
  Property RecognitionStructureString() As String
  Property CustomerTypeCode() As ICode
  Property CustomerTypeCodeString() As String
  Property RecognitionLevelCode() As ICode
  Property RecognitionLevelCodeString() As String
  Property MasterCustomerId() As String
  Property SubCustomerId() As Integer
  Property Campaign() As String
  Property Fund() As String
  Property DonationAmount() As Decimal
  Property AwardDate() As Date
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Long
  '****************************************************************************************
  'Linkage to parent business objects
  'FundRaisingInfo.FundRaisingFunds
  '****************************************************************************************
  ReadOnly Property FundInfo() As IFundRaisingFund

  '****************************************************************************************
  'Linkage to parent business objects
  '****************************************************************************************
  ReadOnly Property CampaignInfo() As IFundRaisingCampaign
  ''' <summary>
  ''' RecognitionStructureInfo returns the structure object for the RecognitionStructure code, next
  ''' to CampaignInfo and FundInfo for the Campaign and Fund keys.
  ''' </summary>
  ReadOnly Property RecognitionStructureInfo() As IFundRaisingRecognitionStructure

End Interface
End Namespace
