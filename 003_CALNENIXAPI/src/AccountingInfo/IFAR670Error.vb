' Error record for the same reporting-job scope as IFAR670ARTransaction. It repeats the order,
' product, subsystem, organization, invoice and customer fields, has no amounts, and adds an error
' number.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFAR670Error
        Inherits IBusinessObject
        Property OrderNumber() As String
        Property OrderLineNumber() As Decimal
        Property ReportingJobId() As Long
        Property ProductId() As Long
        Property Subsystem() As String
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property InvoiceNumber() As String
        Property InvoiceDate() As Date
        Property BillMasterCustomerId() As String
        Property BillSubCustomerId() As Integer
        Property ShipMasterCustomerId() As String
        Property ShipSubCustomerId() As Integer
        ''' <summary>
        ''' ErrorNumber is typed as a String, so non-numeric codes fit.
        ''' </summary>
        Property ErrorNumber() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
    End Interface
End Namespace
