' Open-balance line under an IFar610Master, identified by order and line, with the ship-to
' customer, invoice and due dates, product fields and a base balance amount.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFar610Detail
        Inherits IBusinessObject

        ''' <summary>
        ''' Far610MasterId links the line to its master record.
        ''' </summary>
        Property Far610MasterId() As Long

        Property OrderNumber() As String

        Property OrderLineNumber() As Integer

        Property ShipMasterCustomerId() As String

        Property ShipSubCustomerId() As Integer

        Property InvoiceNumber() As String

        Property InvoiceDate() As Date

        Property DueDate() As Date

        Property ProductId() As Long

        Property ParentProduct() As String

        Property ProductCode() As String

        Property Subsystem() As String

        Property Description() As String

        Property PONumber() As String

        Property BaseBalanceAmount() As Decimal

    End Interface
End Namespace
