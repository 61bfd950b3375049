' Contract for a map function identified by a String id, with a description and an active flag.
' Its subsystem, type and function type each come in ICode and String form. Value rows come
' through the read-only Details collection, and ListMapDetails links the function to list map
' details. Audit and concurrency fields are read-only.
Option Strict Off
Option Explicit On

Namespace MarketingInfo
    Public Interface IMarketingMapFunction
        Inherits CALNENIX.API.Core.IBusinessObject
        Property MarketingMapFunctionId() As String
        Property Description() As String
        Property ActiveFlag() As Boolean
        Property MapFunctionTypeCode() As CALNENIX.API.Core.ICode

        Property MapFunctionTypeCodeString() As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property Details() As IMarketingMapFunctionDetails
        Property Subsystem() As CALNENIX.API.Core.ICode
        Property SubsystemString() As String
        Property Type() As CALNENIX.API.Core.ICode
        Property TypeString() As String
        ReadOnly Property ListMapDetails() As IMarketingListMapDetails


    End Interface
End Namespace
