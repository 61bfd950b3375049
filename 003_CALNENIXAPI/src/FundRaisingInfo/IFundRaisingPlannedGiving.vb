' Declares a planned-giving record for a donor customer within an organization and unit,
' identified by the string PlanId that the planned-givings collection's Fill also takes. Plan
' type, status, asset type, payout frequency, campaign, fund and appeal each come as an ICode
' paired with a string form. Related customer, staff, activity, fund, appeal and campaign objects
' are exposed read-only beside the raw id and string fields.
Namespace FundRaisingInfo
Public Interface IFundRaisingPlannedGiving
    Inherits CALNENIX.API.Core.IBusinessObject

    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    Property PlanTypeCode() As CALNENIX.API.Core.ICode
    Property PlanTypeCodeString() As String
    Property Description() As String
    ''' <summary>
    ''' Money and rate values use Decimal, while TermsInYears and UsefulLifeInYears are Integer
    ''' counts of years.
    ''' </summary>
    Property PrincipalAmount() As Decimal
    Property CostBasis() As Decimal
    Property InterestRate() As Decimal
    Property PayoutRate() As Decimal
    Property AssetTypeCode() As CALNENIX.API.Core.ICode
    Property AssetTypeCodeString() As String
    Property PayoutFrequencyCode() As CALNENIX.API.Core.ICode
    Property PayoutFrequencyCodeString() As String
    Property TermsInYears() As Integer
    Property FirstPaymentDate() As Date
    Property PlanStatusCode() As CALNENIX.API.Core.ICode
    Property PlanStatusCodeString() As String
    Property PlanStatusDate() As Date
    Property RecordCreationDate() As Date
    Property TransferDate() As Date
    Property ValuationDate() As Date
    Property Trustee() As String
    Property StaffAssigned() As String
    Property Beneficiary1() As String
    Property Beneficiary2() As String
    Property Comments() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property PlanId() As String
    ''' <summary>
    ''' Campaign, Fund and Appeal here are ICode values with string twins, while FundInfo,
    ''' AppealInfo and CampaignInfo further down return the full fundraising objects.
    ''' </summary>
    Property Campaign() As CALNENIX.API.Core.ICode
    Property CampaignString() As String
    Property Fund() As CALNENIX.API.Core.ICode
    Property FundString() As String
    Property Appeal() As CALNENIX.API.Core.ICode
    Property AppealString() As String
    ReadOnly Property PlannedGivingCustomer() As CALNENIX.API.CustomerInfo.ICustomer
    Property ExecutorName() As String
    Property ExecutorPhone() As String
    Property ExecutorFax() As String
    Property ExecutorEmailAddress() As String
    Property CharitableDeductionAmount() As Decimal
    Property AnnualPaymentAmount() As Decimal
    Property TaxFreePortionAmount() As Decimal
    Property OrdinaryIncomeAmount() As Decimal
    Property Beneficiary1BirthDate() As Date
    Property Beneficiary2BirthDate() As Date
    Property AnnualIncomeAmount() As Decimal
    Property FundRateOfReturnPct() As Decimal
    Property AnnuityRatePct() As Decimal
    Property DepreciableValueAmount() As Decimal
    Property UsefulLifeInYears() As Integer
    Property SalvageValueAmount() As Decimal
    ''' <summary>
    ''' The planned-giving professional is held as a master/sub customer id pair plus a free-text
    ''' name, and PlannedGivingProfessionalCustomer returns that customer as an ICustomer.
    ''' </summary>
    Property PlannedGivingProfessionalMasterCustomerId() As String
    Property PlannedGivingProfessionalSubCustomerId() As Integer
    Property PlannedGivingProfessionalName() As String
    Property StaffUserId() As String
    ReadOnly Property PlannedGivingProfessionalCustomer() As CALNENIX.API.CustomerInfo.ICustomer
    ReadOnly Property Staff() As CALNENIX.API.PersonaSecurityInfo.IPersonaSecurityUser
    ReadOnly Property Activities() As CALNENIX.API.CustomerInfo.ICustomerActivities
    Property DonorDeathDate() As Date
    ReadOnly Property FundInfo() As IFundRaisingFund
    ReadOnly Property AppealInfo() As IFundRaisingAppeal
    ReadOnly Property CampaignInfo() As IFundRaisingCampaign
    Property ExecutorAddress() As String


End Interface
End Namespace
