Imports CALNENIX.API.Core

Namespace MembershipInfo
  ''' <summary>
  ''' The collection type exposed through IMembershipGroup.Details.
  ''' </summary>
  Public Interface IMembershipGroupDetails
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipGroupDetail
    Function CreateNew() As IMembershipGroupDetail
    Function AddNew() As IMembershipGroupDetail
    Function Add(ByVal Item As IMembershipGroupDetail) As Integer
    Sub Remove(ByVal Item As IMembershipGroupDetail)
    ''' <summary>
    ''' Fill takes the same organization, unit and member group as IMembershipGroups.Fill, plus
    ''' Level1.
    ''' </summary>
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, MemberGroup As String, Level1 As String)
  End Interface

  ''' <summary>
  ''' A member group for one organization and unit. MemberGroup is a plain String here, while the
  ''' detail rows carry it as an ICode with a String twin.
  ''' </summary>
  Public Interface IMembershipGroup
    Inherits CALNENIX.API.Core.IBusinessObject


  ''' <summary>
  ''' OrganizationId, OrganizationUnitId and MemberGroup together are the three values
  ''' IMembershipGroups.Fill takes.
  ''' </summary>
  Property OrganizationId() As String

  '''<summary>
  '''Organization Unit Id
  '''</summary>
  Property OrganizationUnitId() As String

  '''<summary>
  '''Description
  '''</summary>
  Property Description() As String

  '''<summary>
  '''Active Flag
  '''</summary>
  Property ActiveFlag() As Boolean

  '''<summary>
  '''Primary Flag
  '''</summary>
  Property PrimaryFlag() As Boolean

  '''<summary>
  '''Proration Frequency Code
  '''</summary>
  Property ProrationIntervalCode() As ICode
  ''' <summary>
  ''' Each ICode property in this contract has a String twin, and both are settable.
  ''' </summary>
  Property ProrationIntervalCodeString() As String

  '''<summary>
  '''Default Start Mask
  '''</summary>
  Property DefaultStartMask() As ICode
  Property DefaultStartMaskString() As String

  '''<summary>
  '''Default End Mask
  '''</summary>
  Property DefaultEndMask() As ICode
  Property DefaultEndMaskString() As String

  '''<summary>
  '''Default Grace Months
  '''</summary>
  Property DefaultGraceMonths() As Integer

  '''<summary>
  '''Start Date Change Flag
  '''</summary>
  Property StartDateChngFlag() As Boolean

  '''<summary>
  '''End Date Change Flag
  '''</summary>
  Property EndDateChngFlag() As Boolean

  '''<summary>
  '''Default Prorate
  '''</summary>
  Property DefaultProrateAmountFlag() As Boolean

  '''<summary>
  '''Added by
  '''</summary>
  ReadOnly Property AddedBy() As String

  '''<summary>
  '''Added on
  '''</summary>
  ReadOnly Property AddedOn() As Date

  '''<summary>
  '''Changed by
  '''</summary>
  ReadOnly Property ChangedBy() As String

  '''<summary>
  '''Changed on
  '''</summary>
  ReadOnly Property ChangedOn() As Date

  '''<summary>
  '''Number used to track changes to the object.
  '''</summary>
  ReadOnly Property ConcurrencyId() As Int64
  ReadOnly Property CustomerCurrentMembershipInfoList() As CALNENIX.API.CustomerInfo.ICustomerCurrentMembershipInfoList

  ''' <summary>
  ''' Detail rows for this group, the same collection type that IMembershipGroupDetails.Fill loads.
  ''' </summary>
  ReadOnly Property Details As IMembershipGroupDetails

  '''<summary>
  '''Member Group
  '''</summary>
  Property MemberGroup() As String

    ''' <summary>
    ''' Products is typed as ProductInfo.IProducts, while IMembershipGroupDetail.Products is
    ''' MembershipInfo.IMembershipProducts. The two share a name but are different collections.
    ''' </summary>
    ReadOnly Property Products() As CALNENIX.API.ProductInfo.IProducts
    ReadOnly Property IsProductsExistsForMemberGroup() As Boolean
    Property IncludeInMemberCountsFlag() As Boolean

  End Interface


  Public Interface IMembershipGroups
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipGroup
    Function CreateNew() As IMembershipGroup
    Function AddNew() As IMembershipGroup
    Function Add(ByVal Item As IMembershipGroup) As Integer
    Sub Remove(ByVal Item As IMembershipGroup)
    Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, MemberGroup As String)
  End Interface

  ''' <summary>
  ''' One detail row of a member group, matched by Fill on organization, unit, member group and
  ''' Level1.
  ''' </summary>
  Public Interface IMembershipGroupDetail
    Inherits CALNENIX.API.Core.IBusinessObject


    Property OrganizationId() As String

    '''<summary>
    '''Organization Unit Id
    '''</summary>
    Property OrganizationUnitId() As String

    '''<summary>
    '''Associated level; member group, membership group level 1, membership group level 2, membership group level 3
    '''</summary>
    Property MemberGroup() As ICode
    ''' <summary>
    ''' String twin of MemberGroup; the detail Fill takes the member group in this String form.
    ''' </summary>
    Property MemberGroupString() As String

    '''<summary>
    '''Associated level general membership (base) code
    '''</summary>
    Property Level1() As String

    '''<summary>
    '''Description
    '''</summary>
    Property Description() As String

    '''<summary>
    '''Active Flag
    '''</summary>
    Property ActiveFlag() As Boolean

    '''<summary>
    '''Primary Flag
    '''</summary>
    Property PrimaryFlag() As Boolean

    '''<summary>
    '''Include Zip Links Flag
    '''</summary>
    Property IncludeZipLinksFlag() As Boolean

    '''<summary>
    '''Zip Linked Flag
    '''</summary>
    Property ZipLinkedFlag() As Boolean

    '''<summary>
    '''Record Type Code
    '''</summary>
    Property RecordTypeCode() As ICode

    ''' <summary>
    ''' String twin of RecordTypeCode.
    ''' </summary>
    Property RecordTypeCodeString() As String

    '''<summary>
    '''Added by
    '''</summary>
    ReadOnly Property AddedBy() As String

    '''<summary>
    '''Added on
    '''</summary>
    ReadOnly Property AddedOn() As Date

    '''<summary>
    '''Changed by
    '''</summary>
    ReadOnly Property ChangedBy() As String

    '''<summary>
    '''Changed on
    '''</summary>
    ReadOnly Property ChangedOn() As Date

    '''<summary>
    '''Number used to track changes to the object.
    '''</summary>
    ReadOnly Property ConcurrencyId() As Int64

    ''' <summary>
    ''' This is a different collection type from IMembershipGroup.Products, despite the shared name.
    ''' </summary>
    ReadOnly Property Products() As CALNENIX.API.MembershipInfo.IMembershipProducts

    ''' <summary>
    ''' Read-only reference back to the owning group.
    ''' </summary>
    ReadOnly Property MemberGroupInfo() As IMembershipGroup
    ReadOnly Property MemberProductsView() As IMembershipProductViewList
  End Interface

  ''' <summary>
  ''' Fill takes OrderNumber and the Decimal OrderLineNumber, the same pair each IMembershipInfoView
  ''' exposes.
  ''' </summary>
  Public Interface IMembershipInfoViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipInfoView
    Function CreateNew() As IMembershipInfoView
    Function AddNew() As IMembershipInfoView
    Function Add(ByVal Item As IMembershipInfoView) As Integer
    Sub Remove(ByVal Item As IMembershipInfoView)
    Sub Fill(ByVal OrderNumber As String, OrderLineNumber As Decimal)
  End Interface

   ''' <summary>
   ''' View of one membership order line, joining its group, level, fulfillment, pricing and product
   ''' fields. PrimaryMemberGroupFlag, PrimaryLevel1Flag and ActiveLevel1Flag are Strings, not
   ''' Booleans like PackageFlag, so compare them as text.
   ''' </summary>
   Public Interface IMembershipInfoView
    Inherits CALNENIX.API.Core.IBusinessObject


  '''<summary>
  '''End Customer
  '''</summary>
  ReadOnly Property ShipMasterCustomerId() As String

  '''<summary>
  '''Ship Sub-customer
  '''</summary>
  ReadOnly Property ShipSubCustomerId() As Integer

  '''<summary>
  '''Order Number that added the membership
  '''</summary>
  ReadOnly Property OrderNumber() As String

  '''<summary>
  '''Order Line
  '''</summary>
  ReadOnly Property OrderLineNumber() As Decimal

  '''<summary>
  '''Order Date
  '''</summary>
  ReadOnly Property OrderDate() As Date

  '''<summary>
  '''Batch
  '''</summary>
  ReadOnly Property Batch() As String

  '''<summary>
  '''Initial Begin Date
  '''</summary>
  ReadOnly Property InitialBeginDate() As Date

  '''<summary>
  '''Cycle Begin Date
  '''</summary>
  ReadOnly Property CycleBeginDate() As Date

  '''<summary>
  '''Cycle End Date
  '''</summary>
  ReadOnly Property CycleEndDate() As Date

  '''<summary>
  '''Grace Date
  '''</summary>
  ReadOnly Property GraceDate() As Date

  '''<summary>
  '''Renewal Date
  '''</summary>
  ReadOnly Property RenewalDateThisOrder() As Date

  '''<summary>
  '''Renewal Date
  '''</summary>
  ReadOnly Property RenewalDateNextOrder() As Date

  '''<summary>
  '''Renewal Date
  '''</summary>
  ReadOnly Property RenewalDate() As Date

  '''<summary>
  '''InvoiceNumber
  '''</summary>
  ReadOnly Property InvoiceNumber() As String

  '''<summary>
  '''Invoice Date
  '''</summary>
  ReadOnly Property InvoiceDate() As Date

  '''<summary>
  '''Due Date
  '''</summary>
  ReadOnly Property DueDate() As Date

  '''<summary>
  '''Organization
  '''</summary>
  ReadOnly Property OrganizationId() As String

  '''<summary>
  '''Organization Unit
  '''</summary>
  ReadOnly Property OrganizationUnitId() As String

  '''<summary>
  '''Primary Member Group Flag
  '''</summary>
  ReadOnly Property PrimaryMemberGroupFlag() As String

  '''<summary>
  '''Member Group
  '''</summary>
  ReadOnly Property MemberGroup() As ICode
  ReadOnly Property MemberGroupString() As String

  '''<summary>
  '''Membership Group Description
  '''</summary>
  ReadOnly Property MembershipGroupDescription() As String

  '''<summary>
  '''Subsystem
  '''</summary>
  ReadOnly Property Subsystem() As String

  '''<summary>
  '''Record Type Code
  '''</summary>
  ReadOnly Property RecordTypeCode() As ICode
  ReadOnly Property RecordTypeCodeString() As String

  '''<summary>
  '''Membership Group Level1 Flag
  '''</summary>
  ReadOnly Property PrimaryLevel1Flag() As String

  '''<summary>
  '''Active Level1 Flag
  '''</summary>
  ReadOnly Property ActiveLevel1Flag() As String

  '''<summary>
  '''Membership Level1 Code (Base Membership Code)
  '''</summary>
  ReadOnly Property Level1() As String

  '''<summary>
  '''Level1 Description
  '''</summary>
  ReadOnly Property Level1Description() As String

  '''<summary>
  '''Membership Level2 Code
  '''</summary>
  ReadOnly Property Level2() As String

  '''<summary>
  '''Membership Level3 Code
  '''</summary>
  ReadOnly Property Level3() As String

    ''' <summary>
    ''' Fully encrypted identifiers
    ''' </summary>

    ReadOnly Property SubgroupMasterCustomer() As String

  '''<summary>
  '''Fulfillment Location Subcustomer
  '''</summary>
  ReadOnly Property SubgroupSubCustomer() As Integer

  '''<summary>
  '''Fulfillment Status Code
  '''</summary>
  ReadOnly Property FulfillStatusCode() As ICode
  ReadOnly Property FulfillStatusCodeString() As String

  '''<summary>
  '''Fulfillment Date
  '''</summary>
  ReadOnly Property FulfillDate() As Date

  '''<summary>
  '''Line Status Code
  '''</summary>
  ReadOnly Property LineStatusCode() As ICode
  ReadOnly Property LineStatusCodeString() As String

  '''<summary>
  '''Line Status Date
  '''</summary>
  ReadOnly Property LineStatusDate() As Date

  '''<summary>
  '''Line Status Reason Code
  '''</summary>
  ReadOnly Property LineStatusReasonCode() As ICode
  ReadOnly Property LineStatusReasonCodeString() As String

  '''<summary>
  '''Line Type Code
  '''</summary>
  ReadOnly Property LineTypeCode() As ICode
  ReadOnly Property LineTypeCodeString() As String

    ''' <summary>
    ''' CurrencyCode is the only settable property on this otherwise read-only view.
    ''' </summary>
    Property CurrencyCode() As String
    ''' <summary>
    ''' OriginalOrderNumber and OriginalOrderLineNumber are a second order and line pair, separate
    ''' from OrderNumber and OrderLineNumber.
    ''' </summary>
    ReadOnly Property OriginalOrderNumber() As String
    ReadOnly Property OriginalOrderLineNumber() As Decimal
    ReadOnly Property PackageFlag() As Boolean
    ReadOnly Property PackageProductId() As Int64
    ReadOnly Property RateStructure() As ICode
    ReadOnly Property RateStructureString() As String
    ReadOnly Property RateCode() As ICode
    ReadOnly Property RateCodeString() As String
    ReadOnly Property PricingCurrencyCode() As String
    ReadOnly Property PriceBeginDate() As Date
    ReadOnly Property MarketCode() As ICode
    ReadOnly Property MarketCodeString() As String
    ReadOnly Property ListCode() As ICode
    ReadOnly Property ListCodeString() As String
    ReadOnly Property KeyCode() As ICode
    ReadOnly Property KeyCodeString() As String
  ReadOnly Property ProductCode() As String
    ReadOnly Property ParentProduct() As String
    ''' <summary>
    ''' Int64 is the same type as the Long ProductId used by the other contracts.
    ''' </summary>
    ReadOnly Property ProductId() As Int64
    ReadOnly Property ProductShortName() As String
    ReadOnly Property ProductLongName() As String
    ReadOnly Property MasterProductFlag() As Boolean

  '''<summary>
  '''Product Type Code
  '''</summary>
  ReadOnly Property ProductTypeCode() As ICode
  ReadOnly Property ProductTypeCodeString() As String

  '''<summary>
  '''Pricing Method Code
  '''</summary>
  ReadOnly Property PricingMethodCode() As ICode
  ReadOnly Property PricingMethodCodeString() As String

    ReadOnly Property PackageDiscountPercent() As Decimal

  '''<summary>
  '''Product Class Code
  '''</summary>
  ReadOnly Property ProductClassCode() As ICode
  ReadOnly Property ProductClassCodeString() As String

  '''<summary>
  '''Product Status Code
  '''</summary>
  ReadOnly Property ProductStatusCode() As ICode
  ReadOnly Property ProductStatusCodeString() As String

  '''<summary>
  '''Product Status Date
  '''</summary>
  ReadOnly Property ProductStatusDate() As Date

  End Interface
End Namespace
