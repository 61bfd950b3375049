' One row of a map function, tied to its parent by MarketingMapFunctionId, holding source data, a
' low and high source value and a MappedValue string, with MappedValueList exposed read-only as an
' ICodeList.
Option Strict Off
Option Explicit On

Namespace MarketingInfo
    Public Interface IMarketingMapFunctionDetail
        Inherits CALNENIX.API.Core.IBusinessObject
        Property MarketingMapFunctionDetailId() As Long
        Property MarketingMapFunctionId() As String
        Property SourceData() As String
        ''' <summary>
        ''' Both bounds are Decimal, so fractional limits stay exact. Nothing here requires the low
        ''' value to be at or below the high value.
        ''' </summary>
        Property SourceLowValue() As Decimal
        Property SourceHighValue() As Decimal
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property MappedValueList() As CALNENIX.API.Core.ICodeList
        Property MappedValue() As String
    End Interface
End Namespace
