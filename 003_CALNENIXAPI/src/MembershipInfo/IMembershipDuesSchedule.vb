Imports CALNENIX.API.Core

Namespace MembershipInfo
  Public Interface IMembershipDuesScheduleDetails
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipDuesScheduleDetail
    Function CreateNew() As IMembershipDuesScheduleDetail
    Function AddNew() As IMembershipDuesScheduleDetail
    Function Add(ByVal Item As IMembershipDuesScheduleDetail) As Integer
    Sub Remove(ByVal Item As IMembershipDuesScheduleDetail)
    ''' <summary>
    ''' Fill takes ScheduleId and BasisFrom, the two values each IMembershipDuesScheduleDetail leads
    ''' with.
    ''' </summary>
    Sub Fill(ByVal ScheduleId As String, ByVal BasisFrom As Decimal)
  End Interface

  Public Interface IMembershipDuesSchedules
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipDuesSchedule
    Function CreateNew() As IMembershipDuesSchedule
    Function AddNew() As IMembershipDuesSchedule
    Function Add(ByVal Item As IMembershipDuesSchedule) As Integer
    Sub Remove(ByVal Item As IMembershipDuesSchedule)
    Sub Fill(ByVal ScheduleId As String)
    ''' <summary>
    ''' Takes the source schedule as an object, not by its ScheduleId. It returns a String, the same
    ''' type as ScheduleId.
    ''' </summary>
    Function CopyMembershipDuesSchedule(ByVal SourceMembershipDuesSchedule As IMembershipDuesSchedule) As String
  End Interface

  Public Interface IMembershipDuesScheduleDetailAssociates
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMembershipDuesScheduleDetailAssociate
    Function CreateNew() As IMembershipDuesScheduleDetailAssociate
    Function AddNew() As IMembershipDuesScheduleDetailAssociate
    Function Add(ByVal Item As IMembershipDuesScheduleDetailAssociate) As Integer
    Sub Remove(ByVal Item As IMembershipDuesScheduleDetailAssociate)
    ''' <summary>
    ''' Adds AssociateClassCode, as a String, to the ScheduleId and BasisFrom pair used for detail
    ''' rows.
    ''' </summary>
    Sub Fill(ByVal ScheduleId As String, ByVal BasisFrom As Decimal, ByVal AssociateClassCode As String)
  End Interface

  ''' <summary>
  ''' A dues schedule; its detail rows come through Details, and each detail points back through
  ''' Schedule.
  ''' </summary>
  Public Interface IMembershipDuesSchedule
    Inherits CALNENIX.API.Core.IBusinessObject


  '''<summary>
  '''Schedule Id
  '''</summary>
  Property ScheduleId() As String

  '''<summary>
  '''Organization Id
  '''</summary>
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
  '''Basis Category Code
  '''</summary>
  Property BasisCategoryCode() As ICode
  ''' <summary>
  ''' Each ICode property here has a String twin, and both are settable.
  ''' </summary>
  Property BasisCategoryCodeString() As String

  '''<summary>
  '''Basis Type Code
  '''</summary>
  Property BasisTypeCode() As ICode
  Property BasisTypeCodeString() As String

  '''<summary>
  '''Limit Associates Flag
  '''</summary>
  Property LimitAssociatesFlag() As Boolean

  '''<summary>
  '''Default Associates Allowed
  '''</summary>
  Property DefaultAssociatesAllowed() As Integer

  '''<summary>
  '''Schedule Approach Code
  '''</summary>
  Property ScheduleApproachCode() As ICode
  Property ScheduleApproachCodeString() As String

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
  '''Concurrency Id
  '''</summary>
  ReadOnly Property ConcurrencyId() As Int64

  '''<summary>
  '''Details
  '''</summary>
  ReadOnly Property Details() As IMembershipDuesScheduleDetails

  '''<summary>
  '''Associated Order Detail Object
  '''</summary>
  ReadOnly Property OrderDetails() As CALNENIX.API.OrderInfo.IOrderDetails

  ''' <summary>
  ''' Pricing associated to this schedule
  ''' </summary>
  ReadOnly Property ProductPricingList() As CALNENIX.API.ProductInfo.IProductPricingList

  '''<summary>
  '''Returns flag based on if schedule has been assigned to pricing link
  '''</summary>
  ReadOnly Property IsPricingLinkedToSchedule() As Boolean


  ''' <summary>
  ''' Same collection type as IMembershipDuesScheduleDetail.AssociateClassProducts, but reached from
  ''' the schedule rather than from a single detail row.
  ''' </summary>
  ReadOnly Property AssociatesBySchedule As IMembershipDuesScheduleDetailAssociates
  End Interface

  ''' <summary>
  ''' One row of a dues schedule covering the basis range from BasisFrom to BasisTo. BasisFrom is
  ''' also the second value passed to the details Fill, beside ScheduleId.
  ''' </summary>
  Public Interface IMembershipDuesScheduleDetail
    Inherits CALNENIX.API.Core.IBusinessObject


  '''<summary>
  '''Schedule Id
  '''</summary>
  Property ScheduleId() As String

  '''<summary>
  '''Basis From
  '''</summary>
  Property BasisFrom() As Decimal

  '''<summary>
  '''Organization Id
  '''</summary>
  Property OrganizationId() As String

  '''<summary>
  '''Organization Unit Id
  '''</summary>
  Property OrganizationUnitId() As String

  '''<summary>
  '''Basis To
  '''</summary>
  Property BasisTo() As Decimal

  '''<summary>
  '''Dues Amount
  '''</summary>
  Property DuesAmount() As Decimal

  '''<summary>
  '''Min Amount
  '''</summary>
  Property MinAmount() As Decimal

  '''<summary>
  '''Max Amount
  '''</summary>
  Property MaxAmount() As Decimal

  '''<summary>
  '''Write-off Tolerance
  '''</summary>
  Property WriteoffTolerance() As Decimal

  '''<summary>
  '''Associates Allowed
  '''</summary>
  Property AssociatesAllowed() As Integer

  '''<summary>
  '''Percentage
  '''</summary>
  Property Percentage() As Decimal

  '''<summary>
  '''Cumulative Flag
  '''</summary>
  Property CumulativeFlag() As Boolean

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
  '''Concurrency Id
  '''</summary>
  ReadOnly Property ConcurrencyId() As Int64

  '''<summary>
  '''Schedule
  '''</summary>
  '''<remarks>Dues schedule</remarks>
  ReadOnly Property Schedule() As IMembershipDuesSchedule

  '''<summary>
  '''Associated Class Products
  '''</summary>
  ReadOnly Property AssociateClassProducts() As IMembershipDuesScheduleDetailAssociates
  End Interface

  ''' <summary>
  ''' One associate class setting under a detail row, reached back through ParentDetail.
  ''' AssociatesAllowed is declared here, on the detail row, and as DefaultAssociatesAllowed on the
  ''' schedule, so the three can hold different values.
  ''' </summary>
  Public Interface IMembershipDuesScheduleDetailAssociate
    Inherits CALNENIX.API.Core.IBusinessObject


  '''<summary>
  '''Schedule Id
  '''</summary>
  Property ScheduleId() As String

  '''<summary>
  '''Basis From
  '''</summary>
  Property BasisFrom() As Decimal

  '''<summary>
  '''Organization Id
  '''</summary>
  Property OrganizationId() As String

  '''<summary>
  '''Organization Unit Id
  '''</summary>
  Property OrganizationUnitId() As String

  '''<summary>
  '''Associate Class
  '''</summary>
  Property AssociateClassCode() As ICode
  ''' <summary>
  ''' String twin of AssociateClassCode, and the form the associates Fill expects.
  ''' </summary>
  Property AssociateClassCodeString() As String

  '''<summary>
  '''Associates Allowed
  '''</summary>
  Property AssociatesAllowed() As Integer

  '''<summary>
  '''Create CAC Order Line Flag
  '''</summary>
  Property CreateCACOrderLineFlag() As Boolean

  '''<summary>
  '''CAC Parent Product
  '''</summary>
  Property CACParentProduct() As String

  '''<summary>
  '''CAC Product Code
  '''</summary>
  Property CACProductCode() As String

  '''<summary>
  '''CAC Rate Structure
  '''</summary>
  Property CACRateStructure() As ICode
  ''' <summary>
  ''' String twin of CACRateStructure.
  ''' </summary>
  Property CACRateStructureString() As String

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
  '''Concurrency Id
  '''</summary>
  ReadOnly Property ConcurrencyId() As Int64

  '''<summary>
  '''Product Info
  '''</summary>
  ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct

  '''<summary>
  '''Parent Detail
  '''</summary>
  ReadOnly Property ParentDetail() As IMembershipDuesScheduleDetail
  End Interface

End Namespace
