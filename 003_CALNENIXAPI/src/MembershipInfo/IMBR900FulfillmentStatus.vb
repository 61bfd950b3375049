Imports CALNENIX.API.Core

Namespace MembershipInfo
  ''' <summary>
  ''' Fill takes the reporting job id with an order number and Decimal line number, matching the
  ''' three leading properties of each row.
  ''' </summary>
  Public Interface IMBR900FulfillmentStatuses
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMBR900FulfillmentStatus
    Function CreateNew() As IMBR900FulfillmentStatus
    Function AddNew() As IMBR900FulfillmentStatus
    Function Add(ByVal Item As IMBR900FulfillmentStatus) As Integer
    Sub Remove(ByVal Item As IMBR900FulfillmentStatus)
    Sub Fill(ByVal ReportingJobId As Long, ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)
  End Interface

  ''' <summary>
  ''' Records a fulfillment status change for one order line within a reporting job, holding both
  ''' the old and the new code. Its audit fields are AddedBy and AddedOn only.
  ''' </summary>
  Public Interface IMBR900FulfillmentStatus
    Inherits CALNENIX.API.Core.IBusinessObject


  '''<summary>
  '''Reporting Job Id
  '''</summary>
  Property ReportingJobId() As Long

  '''<summary>
  '''Order Number being fulfilled
  '''</summary>
  Property OrderNumber() As String

  '''<summary>
  '''Line Number
  '''</summary>
  Property OrderLineNumber() As Decimal

  '''<summary>
  '''Ship To System
  '''</summary>
  Property ShipMasterCustomerId() As String

  '''<summary>
  '''Ship To Subcustomer
  '''</summary>
  Property ShipSubCustomerId() As Integer

  '''<summary>
  '''Old Line Status Code
  '''</summary>
  Property FulfillStatusCodeOld() As ICode
  Property FulfillStatusCodeOldString() As String

  '''<summary>
  '''New Fulfillment Status Code
  '''</summary>
  Property FulfillStatusCodeNew() As ICode
  Property FulfillStatusCodeNewString() As String

  '''<summary>
  '''Added by
  '''</summary>
  ReadOnly Property AddedBy() As String

  '''<summary>
  '''Added on
  '''</summary>
  ReadOnly Property AddedOn() As Date

  '''<summary>
  '''Number used to track changes to the object.
  '''</summary>
  ReadOnly Property ConcurrencyId() As Int64

  End Interface


End Namespace
