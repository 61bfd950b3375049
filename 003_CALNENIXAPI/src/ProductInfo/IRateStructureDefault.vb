' Declares one rate-structure default record: a settable RateStructureDefaultId, organization and
' unit, a RateStructure code and an ActiveFlag, followed by groups of customer, membership,
' purchasing-group, advertising, exhibition and fund-raising fields. Customer and membership
' fields come in plain and Parent-prefixed forms. Read-only Info properties return ICustomer,
' IMembershipGroup, IProduct and IFundRaisingRecognitionStructure objects. IRateStructureDefaults
' fills these by RateStructureDefaultId, and IRateStructure exposes them through Defaults.
Namespace ProductInfo
''' <summary>
''' Interface for the Rate Structure Default Business Object.
''' </summary>
Public Interface IRateStructureDefault
    Inherits CALNENIX.API.Core.IBusinessObject

    Property RateStructureDefaultId() As Int64

    Property OrganizationId() As String

    Property OrganizationUnitId() As String

    ''' <summary>
    ''' Each ICode property here pairs with a String property of the same name plus String, for
    ''' example RateStructure and RateStructureString. The contract does not say how the two stay
    ''' aligned.
    ''' </summary>
    Property RateStructure() As CALNENIX.API.Core.ICode

    Property RateStructureString() As String

    Property Description() As String

    Property ActiveFlag() As Boolean

    Property BillShipCode() As Core.ICode

    Property BillShipCodeString() As String

    Property CustomerClassCode() As CALNENIX.API.Core.ICode

    Property CustomerClassCodeString() As String

    Property CustomerStatusCode() As CALNENIX.API.Core.ICode

    Property CustomerStatusCodeString() As String

    Property MasterCustomerId() As String

    ''' <summary>
    ''' SubCustomerId is an Integer beside the String MasterCustomerId, and ParentSubCustomerId and
    ''' ParentMasterCustomerId repeat the same pair of types.
    ''' </summary>
    Property SubCustomerId() As Integer

    Property MemberParentProduct() As String

    Property MemberProductCode() As String

    ''' <summary>
    ''' The Parent-prefixed properties mirror the customer and membership fields above one for one,
    ''' from class and status codes down to member product code.
    ''' </summary>
    Property ParentCustomerClassCode() As CALNENIX.API.Core.ICode

    Property ParentCustomerClassCodeString() As String

    Property ParentCustomerStatusCode() As CALNENIX.API.Core.ICode

    Property ParentCustomerStatusCodeString() As String

    Property ParentMasterCustomerId() As String

    Property ParentSubCustomerId() As Integer

    Property ParentMemberParentProduct() As String

    Property ParentMemberProductCode() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Int64

    Property LimitAssociateMembersFlag() As Boolean

    Property IncludeSubsidiariesFlag() As Boolean

    ''' <summary>
    ''' DateTime is the same type as the Date used elsewhere in this contract, so no conversion is
    ''' needed between them.
    ''' </summary>
    Property AdvertisingPurchaseSinceDate() As DateTime

    Property AdvertisingValue() As Decimal

    Property AdvertisingParentProduct() As String

    Property AdvertisingProductCode() As String

    Property AdvertisingYtdAmount() As Decimal

    Property AdvertisingFytdAmount() As Decimal

    Property AdvertisingCumAmount() As Decimal

    Property ExhibitionSinceDate() As DateTime

    ''' <summary>
    ''' Exhibition priority and show counts are Int64, while the advertising amounts above are
    ''' Decimal.
    ''' </summary>
    Property ExhibitionPriorityValue() As Int64

    Property ExhibitionParentProduct() As String

    Property ExhibitionProductCode() As String

    Property ExhibitionTotalShows() As Int64

    Property ExhibitionConsecutiveShows() As Int64

    Property FundRaisingRecognitionSinceDate() As DateTime

    Property FundRaisingCampaign() As CALNENIX.API.Core.ICode

    Property FundRaisingCampaignString() As String

    Property FundRaisingAppeal() As CALNENIX.API.Core.ICode

    Property FundRaisingAppealString() As String

    Property FundRaisingFund() As CALNENIX.API.Core.ICode

    Property FundRaisingFundString() As String

    Property MemberOrganizationUnitId() As CALNENIX.API.Core.ICode

    Property MemberOrganizationUnitIdString() As String

    Property ParentMemberOrganizationUnitId() As CALNENIX.API.Core.ICode

    Property ParentMemberOrganizationUnitIdString() As String

    Property FundRaisingRecognitionLevel() As CALNENIX.API.Core.ICode

    Property FundRaisingRecognitionLevelString() As String

    ''' <summary>
    ''' These read-only properties tie this contract to CustomerInfo, MembershipInfo, ProductInfo
    ''' and FundRaisingInfo interfaces, so signature changes there affect this contract.
    ''' </summary>
    ReadOnly Property CustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer

    ReadOnly Property ParentCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomer

    ReadOnly Property MemberParentProductInfo() As CALNENIX.API.MembershipInfo.IMembershipGroup

    ReadOnly Property ParentMemberParentProductInfo() As CALNENIX.API.MembershipInfo.IMembershipGroup

    ReadOnly Property ExhibitionProductInfo() As CALNENIX.API.ProductInfo.IProduct

    Property LimitEmployeeMembersFlag() As Boolean

    Property PurchasingGroup() As String

    Property ParentPurchasingGroup() As String

    Property FundRaisingRecognitionStructure() As String

    Property FundRaisingCustomerTypeCode() As String

    ReadOnly Property FundRaisingRecognitionStructureInfo() As CALNENIX.API.FundRaisingInfo.IFundRaisingRecognitionStructure

    ''' <summary>
    ''' The World Bank Region could be accessed via customer or product
    ''' </summary>
    Property WorldBankRegionCode() As Core.ICode

    ''' <summary>
    ''' This is the String twin of WorldBankRegionCode, following the same pattern as the other code
    ''' properties.
    ''' </summary>
    Property WorldBankRegionCodeString() As String

End Interface
End Namespace
