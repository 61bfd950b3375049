' Describes one sales representative assignment on an order line. It holds the rep's master and
' sub customer ids, the commission type and percent, and flags that tie the rep to the ship or
' bill customer. Most members are writable.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace OrderInfo
    Public Interface IOrderDetailSalesRep
        Inherits IBusinessObject

        Property OrderDetailSalesRepId As Long
        Property OrderSalesRepCustomerId As Long
        Property OrderNumber As String
        Property OrderLineNumber As Decimal
        Property SalesRepMasterCustomerId As String
        Property SalesRepSubCustomerId As Integer
        Property CommissionTypeCode As ICode
        Property CommissionTypeCodeString As String
        Property AssignedToShipCustomerFlag As Boolean
        Property AssignedToBillCustomerFlag As Boolean
        Property SalesRepCommissionPercent As Decimal
        ''' <summary>
        ''' AddedBy through ConcurrencyId are read-only, so callers cannot set audit or concurrency
        ''' values through this interface.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As Long
        Property ManualOverrideFlag As Boolean
        Property Comments As String
        Property CommissionPaymentCheckNumber As String
        Property ORD640Operator As String
        ''' <summary>
        ''' SalesRepCustomer is a read-only ICustomer link that sits beside the writable rep
        ''' customer id pair.
        ''' </summary>
        ReadOnly Property SalesRepCustomer() As ICustomer
    End Interface

End Namespace
