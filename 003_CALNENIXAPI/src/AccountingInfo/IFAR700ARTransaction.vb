' Three-field link between a reporting job, an AR transaction number and a GL transaction number.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFAR700ARTransaction
        Inherits IBusinessObject

        Property ReportingJobId() As Long

        Property ARTransactionNumber() As Long

        Property GLTransactionNumber() As Long

    End Interface
End Namespace
