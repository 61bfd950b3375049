' Exposes a read-only view of a subscription on an order line. It combines order, product, line
' status, cycle dates and sub-product delivery details with two existence flags, and comes with a
' list type that Fill loads. Every view property is ReadOnly, so rows carry values set only by the
' implementing class. Each Fill parameter has the same type as the view property it corresponds
' to.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerSubscriptionInfoView
      Inherits IBusinessObject

      'order info
      ReadOnly Property OrderNumber As String
      ReadOnly Property OrderLineNumber As Decimal

      'product
      ReadOnly Property ProductId As Int64
      ReadOnly Property OrganizationId As String
      ReadOnly Property OrganizationUnitId As String

      'order line
      ReadOnly Property ShipMasterCustomerId As String
      ReadOnly Property ShipSubCustomerId As Integer
      ReadOnly Property FulfillStatusCode As ICode
      ReadOnly Property FulfillStatusCodeString As String
      ReadOnly Property LineStatusCode As ICode
      ReadOnly Property LineStatusCodeString As String
      ReadOnly Property CycleBeginDate As DateTime
      ReadOnly Property CycleEndDate As DateTime

      'sub product
      ReadOnly Property Subsystem As String
      ReadOnly Property ShortName As String
      ''' <summary>
      ''' Digital and print edition are two independent Boolean flags, so both, one or neither can
      ''' be True.
      ''' </summary>
      ReadOnly Property DigitalEditionFlag As Boolean
      ReadOnly Property PrintEditionFlag As Boolean
      ReadOnly Property OptedOutDate As DateTime
      ReadOnly Property DigitalDeliveryEmail As String

      ReadOnly Property SubProductId As Int64

      'flags
      ReadOnly Property ProformaExistsFlag As Boolean
      ReadOnly Property AlternateProductExistsFlag As Boolean

   End Interface


   Public Interface ICustomerSubscriptionInfoViewList
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerSubscriptionInfoView
      Function CreateNew() As ICustomerSubscriptionInfoView
      Function AddNew() As ICustomerSubscriptionInfoView
      Function Add(ByVal Item As ICustomerSubscriptionInfoView) As Int32
      Sub Remove(ByVal Item As ICustomerSubscriptionInfoView)
      ''' <summary>
      ''' ProductId is not a Fill parameter, but SubProductId is, and it is typed Int64 like its
      ''' property.
      ''' </summary>
      Sub Fill(ByVal OrderNumber As String,
               ByVal OrderLineNumber As Decimal,
               ByVal ShipMasterCustomerId As String,
               ByVal ShipSubCustomerId As Int32,
               ByVal SubProductId As Int64)

   End Interface
End Namespace
