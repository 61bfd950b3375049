' Models a customer's current membership record as a flat set of settable properties, along with a
' typed collection that holds such records and loads them through Fill. The record repeats one
' block of fields for the National, Chapter, Chapter2, Section, Section2 and Corp slots: an order
' number, an order line number, three level strings and a description. Code that handles one slot
' can therefore be adapted to another by changing the prefix. Audit and concurrency values have
' only getters, so callers can read them but cannot assign them through these interfaces.
Namespace CustomerInfo

''' <summary>
''' Coded fields appear twice, once as a Core.ICode property and once as a String property whose
''' name adds String. This holds for MemberGroup, NationalRateStructure, NationalRateCode and
''' FulfillStatusCode.
''' </summary>
Public Interface ICustomerCurrentMembershipInfo
  Inherits CALNENIX.API.Core.IBusinessObject

  Property MasterCustomerId() As String
  Property SubCustomerId() As Int32
  Property OrganizationId() As String
  Property OrganizationUnitId() As String
  Property BillMasterCustomerId() As String
  Property BillSubCustomerId() As Int32
  Property LabelName() As String
  Property BillLabelName() As String
  Property MemberGroup() As Core.ICode
  Property MemberGroupString() As String
  Property MembershipGroupDescription() As String
  Property OrderDate() As Date
  Property Batch() As String
  Property NationalOrderNumber() As String
  Property NationalOrderLineNumber() As Int32
  Property NationalLevel1() As String
  Property NationalLevel2() As String
  Property NationalLevel3() As String
  Property NationalDescription() As String
  Property NationalProductId() As Int64
  Property NationalRateStructure() As Core.ICode
  Property NationalRateStructureString() As String
  Property NationalRateCode() As Core.ICode
  Property NationalRateCodeString() As String
  Property InvoiceNumber() As String
  Property InvoiceDate() As Date
  Property CycleBeginDate() As Date
  Property CycleEndDate() As Date
  Property GraceDate() As Date
  Property NationalSinceDate() As Date
  Property FulfillStatusCode() As Core.ICode
  Property FulfillStatusCodeString() As String
  Property ChapterOrderNumber() As String
  Property ChapterOrderLineNumber() As Int32
  Property ChapterLevel1() As String
  Property ChapterLevel2() As String
  Property ChapterLevel3() As String
  Property ChapterDescription() As String
  Property Chapter2OrderNumber() As String
  Property Chapter2OrderLineNumber() As Int32
  Property Chapter2Level1() As String
  Property Chapter2Level2() As String
  Property Chapter2Level3() As String
  Property Chapter2Description() As String
  Property SectionOrderNumber() As String
  Property SectionOrderLineNumber() As Int32
  Property SectionLevel1() As String
  Property SectionLevel2() As String
  Property SectionLevel3() As String
  Property SectionDescription() As String
  Property Section2OrderNumber() As String
  Property Section2OrderLineNumber() As Int32
  Property Section2Level1() As String
  Property Section2Level2() As String
  Property Section2Level3() As String
  Property Section2Description() As String
  ''' <summary>
  ''' AssociateFlag sits between the Section2 block and the Corp block. The Corp block carries its
  ''' own CorpMasterCustomer and CorpSubCustomer pair in addition to the record's customer key.
  ''' </summary>
  Property AssociateFlag() As Boolean
  Property CorpOrderNumber() As String
  Property CorpOrderLineNumber() As Int32
  Property CorpMasterCustomer() As String
  Property CorpSubCustomer() As Int32
  Property CorpNationalLevel1() As String
  Property CorpNationalLevel2() As String
  Property CorpNationalLevel3() As String
  Property CorpNationalDescription() As String
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64
  ''' <summary>
  ''' The original national order number and line come after the audit fields and can be set. They
  ''' are separate from NationalOrderNumber and NationalOrderLineNumber.
  ''' </summary>
  Property NationalOriginalOrderNumber() As String
  Property NationalOriginalOrderLineNumber() As Int32

End Interface

Public Interface ICustomerCurrentMembershipInfoList
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerCurrentMembershipInfo
  Function CreateNew() As ICustomerCurrentMembershipInfo
  Function AddNew() As ICustomerCurrentMembershipInfo
  Function Add(ByVal Item As ICustomerCurrentMembershipInfo) As Int32
  Sub Remove(ByVal Item As ICustomerCurrentMembershipInfo)
  ''' <summary>
  ''' Fill receives six key values: customer, organization, organization unit and billing customer.
  ''' Master ids are Strings and sub ids are Int32.
  ''' </summary>
  Sub Fill( _
    ByVal MasterCustomerId As String, _
    ByVal SubCustomerId As Int32, _
    ByVal OrganizationId As String, _
    ByVal OrganizationUnitId As String, _
    ByVal BillMasterCustomerId As String, _
    ByVal BillSubCustomerId As Int32)

End Interface

End Namespace
