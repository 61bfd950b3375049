' Text description attached to a reporting job and AR transaction number pair.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AccountingInfo
    Public Interface IFAR700Exception
        Inherits IBusinessObject

        Property ReportingJobId() As Long

        Property ARTransactionNumber() As Long

        Property Description() As String

    End Interface
End Namespace
