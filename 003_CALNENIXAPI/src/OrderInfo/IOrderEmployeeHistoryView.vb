' Describes one row of order history for employee lookups: order date, product, order line,
' amounts, bill-to and ship-to customer pairs, status codes and descriptions, invoice, rate data
' and employer. Its members closely follow IOrderHistoryView. Here, however, ActualTotalAmount,
' OpenBalance and BalLessDefinitionReceipt are Strings rather than Decimals, and OrderDate is a
' Date.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderEmployeeHistoryView
    Inherits IBusinessObject


    ReadOnly Property OrderDate As Date
    ReadOnly Property ParentProduct As String
    ReadOnly Property ProductCode As String
    ReadOnly Property Subsystem As String
    ReadOnly Property ShortName As String
    ReadOnly Property OrderNumber As String
    ReadOnly Property OrderLineNumber As Decimal
    ''' <summary>
    ''' These three amounts are typed as String, so a caller that compares or sums them has to parse
    ''' them first.
    ''' </summary>
    ReadOnly Property ActualTotalAmount As String
    ReadOnly Property OpenBalance As String
    ReadOnly Property BalLessDefinitionReceipt As String
    ReadOnly Property BillMasterCustomerId As String
    ReadOnly Property BillSubCustomerId As Integer
    ReadOnly Property ShipMasterCustomerId As String
    ReadOnly Property ShipSubCustomerId As Integer
    ReadOnly Property LineStatusDescription As String
    ReadOnly Property FulfillStatusDescription As String
    ReadOnly Property InvoiceNumber As String

    ReadOnly Property OrganizationId As String
    ReadOnly Property OrganizationUnitId As String

    ReadOnly Property FulfillStatusCode As String
    ReadOnly Property LineStatusCode As String
    ReadOnly Property OrderStatusCode As String

    ''' <summary>
    ''' ProductId, CycleBeginDate, CustomerName, ProductTypeCode and RecordType are the only
    ''' writable members, and every other member is ReadOnly.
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
    


    
    ''' <summary>
    ''' The employer block adds the employer's name and its master and sub customer ids, together
    ''' with order quantity and invoice date.
    ''' </summary>
    ReadOnly Property EmployerName As String
    ReadOnly Property OrderQuantity As Long
    ReadOnly Property InvoiceDate As DateTime
    ReadOnly Property EmployerMasterCustomerId As String
    ReadOnly Property EmployerSubCustomerId As Integer

End Interface
End Namespace
