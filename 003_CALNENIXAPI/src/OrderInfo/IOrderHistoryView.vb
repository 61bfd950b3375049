' Describes one row of a customer's order history. It covers order date, product, order line,
' bill-to and ship-to customer pairs, line, fulfillment and order status, invoice, rate data and
' product type. The amounts here, ActualTotalAmount, OpenBalance, BalLessDefinitionReceipt and
' LineBalance, are all typed as Decimal.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderHistoryView
    Inherits IBusinessObject


    ReadOnly Property OrderDate As DateTime
    ReadOnly Property ParentProduct As String 
    ReadOnly Property ProductCode As String 
    ReadOnly Property Subsystem As String
    ReadOnly Property ShortName As String 
    ReadOnly Property OrderNumber As String 
    ReadOnly Property OrderLineNumber As decimal 
    ReadOnly Property ActualTotalAmount As Decimal
    ReadOnly Property OpenBalance As Decimal
    ReadOnly Property BalLessDefinitionReceipt As Decimal
    ReadOnly Property BillMasterCustomerId As String
    ReadOnly Property BillSubCustomerId As Integer
    ReadOnly Property ShipMasterCustomerId As String
    ReadOnly Property ShipSubCustomerId As Integer
    ReadOnly Property LineStatusDescription As String
    ReadOnly Property FulfillStatusDescription As String
    ReadOnly Property InvoiceNumber As String 

    ReadOnly Property OrganizationId As String
    ReadOnly Property OrganizationUnitId As String

    ''' <summary>
    ''' Line and fulfillment status appear both as codes here and as the description members above,
    ''' but OrderStatusCode has no description member.
    ''' </summary>
    ReadOnly Property FulfillStatusCode As String
    ReadOnly Property LineStatusCode As String
    ReadOnly Property OrderStatusCode As String

    ''' <summary>
    ''' ProductId, CycleBeginDate, CustomerName, ProductTypeCode and RecordType are writable, and
    ''' every other member is ReadOnly.
    ''' </summary>
    Property ProductId As Long
    Property CycleBeginDate As Date
    Property CustomerName As String

    ReadOnly Property AdvContractID As Long
    ReadOnly Property BillLabelName As String
    ReadOnly Property RateStructure As String
    ReadOnly Property RateCode As String
    ReadOnly Property IsDonationFlag As Boolean
    ReadOnly Property IssuesArchivedFlag As Boolean
    Property ProductTypeCode As String
    ReadOnly Property ProductTypeDescription As String
    Property RecordType As String
    
    ReadOnly Property EmployerName As String
    ReadOnly Property OrderQuantity As Long
    ReadOnly Property InvoiceDate As DateTime
    ''' <summary>
    ''' LineBalance is a Decimal amount that sits beside OpenBalance and BalLessDefinitionReceipt.
    ''' </summary>
    ReadOnly Property LineBalance As Decimal

End Interface
End Namespace
