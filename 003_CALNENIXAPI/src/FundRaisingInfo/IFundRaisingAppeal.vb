' Declares a fund raising appeal, identified by OrganizationId, OrganizationUnitId and Appeal, the
' same three values that IFundRaisingAppeals.Fill takes. Besides its own settable fields, an
' appeal exposes read-only child collections for activities, premiums, planned givings and
' proposals, plus marketing mail masters and products from other namespaces. Tribute and
' acknowledgment settings follow. Each customer reference is given as a String master id and an
' Integer sub id, with a read-only ICustomer beside it.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingAppeal
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property Appeal() As String
        Property Description() As String
        Property ActiveFlag() As Boolean
        ''' <summary>
        ''' This and the other members declared as ICode and String pairs let callers set either
        ''' form; the interface does not say which value holds if both are set.
        ''' </summary>
        Property AppealClassCode() As ICode
        Property AppealClassCodeString() As String
        Property BeginDate() As Date
        Property EndDate() As Date
        Property GoalAmount() As Decimal
        Property SuggestedAmount() As Decimal
        Property Notes() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' These properties cannot be replaced. For the four collections from this namespace,
        ''' children are added or removed through the returned collection's AddNew, Add and Remove.
        ''' </summary>
        ReadOnly Property Activities() As IFundRaisingAppealActivities
        ReadOnly Property Premiums() As IFundRaisingAppealPremiums
        ReadOnly Property PlannedGivings() As IFundRaisingPlannedGivings
        ReadOnly Property Proposals() As IFundRaisingProposals
        ReadOnly Property MarketingMailMasters() As CALNENIX.API.MarketingInfo.IMarketingMailMasters
        ReadOnly Property Products() As CALNENIX.API.ProductInfo.IProducts

        Property TributeTypeCode() As ICode
        Property TributeTypeCodeString() As String
        Property InTributeToDescription() As String
        Property InTributeToMasterCustomer() As String
        Property InTributeToSubCustomer() As Integer
        Property TributePrimaryContactMasterCustomer() As String
        Property TributePrimaryContactSubCustomer() As Integer
        Property TributePrimaryContactAddressId() As Long
        Property TributePrimaryContactAddressTypeCode() As ICode
        Property TributePrimaryContactAddressTypeCodeString() As String
        ''' <summary>
        ''' Campaign is a settable String, while CampaignInfo returns an IFundRaisingCampaign and
        ''' has no setter.
        ''' </summary>
        Property Campaign() As String
        ReadOnly Property InTributeToCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property TributePrimaryContactCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property TributePrimaryContactAddressInfo() As CALNENIX.API.CustomerInfo.ICustomerAddressDetail
        ReadOnly Property CampaignInfo() As IFundRaisingCampaign
        Property DefaultSoftCreditAckStandardLetterId() As Core.ICode
        Property DefaultSoftCreditAckStandardLetterIdString() As String
        Property DefaultHardCreditAckStandardLetterId() As Core.ICode
        Property DefaultHardCreditAckStandardLetterIdString() As String
        Property DefaultSalutationCode() As Core.ICode
        Property DefaultSalutationCodeString() As String
        Property DefaultAckLetterSignorCode() As Core.ICode
        Property DefaultAckLetterSignorCodeString() As String

    End Interface

End Namespace
