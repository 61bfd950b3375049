' Exposes a read-only view of a customer subgroup member as it appears on an order line: the
' subgroup customer, the ship-to customer, the order number and line, the cycle dates, the label
' name and the line status. The list type loads rows through Fill by order number, line number and
' subgroup customer.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerSubgroupMember
      Inherits IBusinessObject

      ReadOnly Property SubgroupMasterCustomer() As String
      ReadOnly Property SubgroupSubCustomer() As Int32
      ReadOnly Property ShipMasterCustomerId() As String
      ReadOnly Property ShipSubCustomerId() As Int32
      ReadOnly Property OrderNumber() As String
      ReadOnly Property OrderLineNumber() As Decimal
      ReadOnly Property CycleBeginDate() As DateTime
      ReadOnly Property CycleEndDate() As DateTime

      ReadOnly Property LabelName() As String
      ReadOnly Property LineStatusCode() As ICode
      ReadOnly Property LineStatusCodeString() As String
      ReadOnly Property ShipInfo() As ICustomer

      ReadOnly Property LastFirstName() As String
   End Interface

   Public Interface ICustomerSubgroupMembers
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerSubgroupMember
      Function CreateNew() As ICustomerSubgroupMember
      Function AddNew() As ICustomerSubgroupMember
      Function Add(ByVal Item As ICustomerSubgroupMember) As Integer
      Sub Remove(ByVal Item As ICustomerSubgroupMember)
      ''' <summary>
      ''' Fill takes the order line as a Decimal, matching the OrderLineNumber property. The ship-to
      ''' customer is not among its parameters.
      ''' </summary>
      Sub Fill(OrderNumber As String,
               OrderLineNumber As Decimal,
               SubgroupMasterCustomer As String,
               SubgroupSubCustomer As Int32)

   End Interface
End Namespace
