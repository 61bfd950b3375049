' Declares the read/write shape of a product as seen in a product chooser: organization keys,
' descriptive codes, availability and sales figures, fund-raising links, and web and commission
' settings. It also exposes read-only audit values, child collections and type tests. Coded values
' come twice, as a Core.ICode and as a matching String property, and nothing in this contract ties
' the two together. SubProducts and BadgeProducts return IProductChooserViewList collections whose
' items are again IProductChooserView, so one view can hold nested views.
Imports CALNENIX.API.Core
Imports CALNENIX.API.FundRaisingInfo
Namespace ProductInfo
Public Interface IProductChooserView
    Inherits IBusinessObject
    ''' <summary>
    ''' Property for Id of the Product.
    ''' </summary>
    ''' <value></value>
    Property ProductId As Long
    ''' <summary>
    ''' Property for Organization Id of the product.
    ''' </summary>
    ''' <value></value>
    Property OrganizationId As String
    ''' <summary>
    ''' Property for Organization Unit Id of the product.
    ''' </summary>
    ''' <value></value>
    Property OrganizationUnitId As String
    ''' <summary>
    ''' ParentProduct and ProductCode are plain strings, while ProductId is a Long; the read-only
    ''' IsParentProduct further down is a separate member, and the contract does not define how it
    ''' relates to this string.
    ''' </summary>
    Property ParentProduct As String
    Property ProductCode As String
    Property Subsystem As Core.ICode
    Property SubsystemString As String
    Property ShortName As String
    Property LongName As String
    Property MasterProductFlag As Boolean
    Property ProductTypeCode As Core.ICode
    Property ProductTypeCodeString As String
    Property PricingMethodCode As Core.ICode
    Property PricingMethodCodeString As String
    Property PackageDiscountPct As Decimal
    Property ProductClassCode As Core.ICode
    Property ProductClassCodeString As String
    Property ProductStatusCode As Core.ICode
    Property ProductStatusCodeString As String
    ''' <summary>
    ''' These dates use the value type Date, which cannot be null. An unset value reads as Date's
    ''' default rather than as Nothing, so a check for a missing date has to compare against that
    ''' default.
    ''' </summary>
    Property ProductStatusDate As Date
    Property UnitOfMeasureCode As Core.ICode
    Property UnitOfMeasureCodeString As String
    Property QuantityPerUnit As Integer
    Property AvailableToOrdersFlag As Boolean
    Property AvailableDate As Date
    Property ExpirationDate As Date
    Property RenewableFlag As Boolean
    Property ReturnableFlag As Boolean
    Property StandingOrderBackissFlag As Boolean
    Property LastSoldDate As Date
    ''' <summary>
    ''' Sale counts are Long while QuantityPerUnit is Integer, so arithmetic that mixes them widens
    ''' to Long.
    ''' </summary>
    Property CumSoldQuantity As Long
    Property YtdSoldQuantity As Long
    Property AvailableQuantity As Long
    Property DescriptionTextId As Long
    Property Appeal As Core.ICode
    Property AppealString As String
    Property Campaign As Core.ICode
    Property CampaignString As String
    Property Fund As Core.ICode
    Property FundString As String
    Property CampaignExclusiveFlag As Boolean
    Property FundExclusiveFlag As Boolean
    Property AppealExclusiveFlag As Boolean
    Property ValidFlag As Boolean

    ''' <summary>
    ''' The audit values and ConcurrencyId have no setter here, so callers cannot change them
    ''' through this interface.
    ''' </summary>
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long

    Property CourseCode As String
    Property ExamCode As String
    Property CreateTransactionFlag As Boolean
    Property MembersOnlyFlag As Boolean
    Property DirectPriceUpdateFlag As Boolean
    Property PackageSelectionTypeCode As Core.ICode
    Property PackageSelectionTypeCodeString As String
    Property EligibleForCommissionFlag As Boolean
    Property SegmentRuleCode As Core.ICode
    Property SegmentRuleCodeString As String
    Property SegmentQualifier1 As String
    Property SegmentQualifier2 As String
    Property SegmentControlFlag As Boolean
    Property SegmentDescription As String
    Property CurrencyLockCode As Core.ICode
    Property CurrencyLockCodeString As String
    Property ZeroPriceFlag As Boolean
    Property ProductSubLine As String
    Property EligibleForAgencyCommissionFlag As Boolean
    Property ProductManagerEmail As String
    Property HasAssignedSalesRepFlag As Boolean
    Property IsDonationFlag As Boolean
    Property ExcludeFromDiscountFlag As Boolean
    Property OnePriceOnlyFlag As Boolean
    Property PrimarySearchGroup As String
    ''' <summary>
    ''' These related collections and objects are read-only: callers cannot swap the object itself,
    ''' and they change a collection's contents through its own Add and Remove.
    ''' </summary>
    ReadOnly Property Components As IProductComponents
    ReadOnly Property Relations As IProductRelations
    ReadOnly Property QuickPicks As IProductQuickPicks
    ReadOnly Property AppealInfo As IFundRaisingAppeal
    ReadOnly Property SubProducts As IProductChooserViewList
    ReadOnly Property BadgeProducts As IProductChooserViewList
    ''' <summary>
    ''' The Is…Product members are read-only Boolean tests; the contract does not say whether more
    ''' than one can be true at once.
    ''' </summary>
    ReadOnly Property IsCRTProduct As Boolean
    ReadOnly Property IsTRNProduct As Boolean
    ReadOnly Property IsFNDProduct As Boolean
    ReadOnly Property IsMTGProduct As Boolean
    ReadOnly Property IsParentProduct As Boolean
    ReadOnly Property IsXBTProduct As Boolean
    ReadOnly Property IsPackageProduct As Boolean
    ReadOnly Property IsSubscriptionProduct As Boolean
    ReadOnly Property IsINVProduct As Boolean
    ReadOnly Property IsMBRProduct As Boolean
    ReadOnly Property IsMISCProduct As Boolean
    ReadOnly Property IsADVProduct As Boolean
    ReadOnly Property IsDCDProduct As Boolean
    
End Interface
End Namespace
