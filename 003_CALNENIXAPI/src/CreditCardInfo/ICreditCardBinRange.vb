' Defines one credit card bin range record: an Int64 id, a code given both as an ICode and as a
' string, lower and higher limits, an active flag, and read-only audit and concurrency fields.
Namespace CreditCardInfo
Public Interface ICreditCardBinRange
    Inherits CALNENIX.API.Core.IBusinessObject

    Property CreditCardBinRangeId() As Int64

    Property BinRangeCode() As CALNENIX.API.Core.ICode

    Property BinRangeCodeString() As String

    ''' <summary>
    ''' Both limits are Strings, not numbers, so any ordering between them depends on how the caller
    ''' compares text.
    ''' </summary>
    Property LowerLimit() As String

    Property HigherLimit() As String

    Property ActiveFlag() As Boolean

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As DateTime

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As DateTime

    ReadOnly Property ConcurrencyId() As Int64

End Interface
 
End Namespace
