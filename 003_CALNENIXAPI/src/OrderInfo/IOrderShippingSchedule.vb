' Declares one shipping schedule band. It is set by organization, unit, ship-via code, country and
' effective dates, and bounded by Decimal LowLimit and HighLimit. It charges a BaseOrderShipAmount
' plus AmountOrPercent, read according to FixedPercentCode.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderShippingSchedule
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ShipViaCode() As ICode
        Property ShipViaCodeString() As String
        Property EffectiveBeginDate() As Date
        Property LowLimit() As Decimal
        Property EffectiveEndDate() As Date
        Property BaseOrderShipAmount() As Decimal
        Property HighLimit() As Decimal
        Property FixedPercentCode() As ICode
        Property FixedPercentCodeString() As String
        Property AmountOrPercent() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property CountryCode() As ICode
        Property CountryCodeString() As String
        ''' <summary>
        ''' ScheduleByWeight is a Boolean, so one schedule type holds both weight-based and
        ''' non-weight bands.
        ''' </summary>
        Property ScheduleByWeight() As Boolean
        ''' <summary>
        ''' ActiveFlag is read-only here, whereas the persona security types in this namespace
        ''' family declare ActiveFlag as settable.
        ''' </summary>
        ReadOnly Property ActiveFlag() As Boolean

    End Interface
End Namespace
