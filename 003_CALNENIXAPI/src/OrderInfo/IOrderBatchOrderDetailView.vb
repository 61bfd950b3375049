Imports CALNENIX.API.Core

Namespace OrderInfo
''' <summary>
''' General interface for the Batch View Business Object
''' </summary>
Public Interface IOrderBatchOrderDetailView

    Inherits IBusinessObject
    ''' <summary>
    ''' Batch Value
    ''' </summary>
    ReadOnly Property Batch As String
    ''' <summary>
    ''' Organization Id
    ''' </summary>
    ReadOnly Property OrganizationId As String
    ''' <summary>
    ''' Organization Unit Id
    ''' </summary>
    ReadOnly Property OrganizationUnitId As String
    ''' <summary>
    ''' Order Number
    ''' </summary>
    ReadOnly Property OrderNumber As String
    ''' <summary>
    ''' Order Line Number
    ''' </summary>
    ReadOnly Property OrderLineNumber As Decimal

    ''' <summary>
    ''' Base Total Amount
    ''' </summary>
    ReadOnly Property BaseTotalAmount As Decimal
    ''' <summary>
    ''' Bill To Label Name
    ''' </summary>
    ReadOnly Property BillToLabelName As String
    ''' <summary>
    ''' Ship To Label Name
    ''' </summary>
    ReadOnly Property ShipToLabelName As String
    ''' <summary>
    ''' Product Short Name
    ''' </summary>
    ReadOnly Property ShortName As String
End Interface
End Namespace
