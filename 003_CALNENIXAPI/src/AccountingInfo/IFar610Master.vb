' Header for a bill-to customer within a reporting job. It holds a total base balance, five
' numbered balance buckets and audit fields, plus an IFar610Details collection of its lines.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFar610Master
        Inherits IBusinessObject

        Property Far610MasterId() As Long

        Property ReportingJobId() As Long

        Property BillMasterCustomerId() As String

        Property BillSubCustomerId() As Integer

        Property BaseBalanceAmount() As Decimal

        ''' <summary>
        ''' The five numbered balances are separate settable Decimals, and the contract does not
        ''' require them to sum to BaseBalanceAmount.
        ''' </summary>
        Property BaseBalance1() As Decimal

        Property BaseBalance2() As Decimal

        Property BaseBalance3() As Decimal

        Property BaseBalance4() As Decimal

        Property BaseBalance5() As Decimal

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property Details() As IFar610Details

    End Interface
End Namespace
